''' <summary>
''' Creates an Active Directory group under the container whose ADsPath the caller places in the
''' form's Tag. When shown, the dialog displays that path and preselects a global security group,
''' and the security option disables the universal option. The update handler checks the inputs and
''' asks for confirmation. It then binds to the parent with the shared pub_strAccount and
''' pub_strPassword credentials, adds the group with its attributes and groupType flags, commits,
''' logs through pub_fncLogOutPut and closes. Errors are shown and logged with the handler name in
''' braces, and the dialog stays open.
''' </summary>
Public Class dlgAddGroup

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()

    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        ' Checks run in order and stop at the first failure, so one click shows at most one
        ' message.
        If txtname.Text = "" Then
            MsgBox("名前は必須です。", MsgBoxStyle.Exclamation)

            Exit Sub
        End If

        If txtsAMAccountName.Text = "" Then
            MsgBox("グループ名（Windows2000以前）は必須です。", MsgBoxStyle.Exclamation)

            Exit Sub
        End If

        ''セキュリティに対してユニバーサルは設定できない
        If rdbSecurity.Checked = True AndAlso rdbUniversal.Checked = True Then
            MsgBox("グループの範囲の設定が不正です。変更してください。", MsgBoxStyle.Exclamation)

            Exit Sub
        End If

        ' DefaultButton2 makes No the default, so pressing Enter cancels the registration.
        If MsgBox("登録してもよろしいですか？", MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim dirEntParent As System.DirectoryServices.DirectoryEntry
        Dim dirEntGroup As System.DirectoryServices.DirectoryEntry

        Dim msg As String
        Dim GroupFlg As Integer = 0

        ' Tag must be set before this runs, because this line sits outside both Try blocks.
        Dim strAdsPath As String = Me.Tag.ToString

        Try
            ''ディレクトリに接続
            dirEntParent = New System.DirectoryServices.DirectoryEntry(strAdsPath, pub_strAccount, pub_strPassword)

            ' RefreshCache forces the bind now, so a bad path or bad credentials fail here, before
            ' any child is staged.
            dirEntParent.RefreshCache()
        Catch ex As Exception
            Dim procName As String = "cmdUpdate_Click"
            Call MsgBox("{" & procName & "}" & ex.Message, MsgBoxStyle.Critical)
            Call pub_fncLogOutPut(ex.Message, "{" & procName & "}", True)

            Exit Sub
        End Try

        Try
            ''新規に作成
            dirEntGroup = dirEntParent.Children.Add("CN=" & txtname.Text, "group")

            ''名前(必須)
            dirEntGroup.Properties("displayName").Add(txtname.Text)
            dirEntGroup.Properties("sAMAccountName").Add(txtsAMAccountName.Text)

            ''その他属性
            If txtdescription.Text <> "" Then
                dirEntGroup.Properties("description").Add(txtdescription.Text) '説明
            End If
            If txtmail.Text <> "" Then
                dirEntGroup.Properties("mail").Add(txtmail.Text) '電子メール
            End If
            If txtinfo.Text <> "" Then
                dirEntGroup.Properties("info").Add(txtinfo.Text) 'メモ
            End If

            ''グループの範囲
            If rdbDomainLocal.Checked = True Then
                ' The scope constants are distinct bits (domain local 4, global 2, universal 8),
                ' so Or builds the value.
                GroupFlg = GroupFlg Or ActiveDs.ADS_GROUP_TYPE_ENUM.ADS_GROUP_TYPE_DOMAIN_LOCAL_GROUP 'ドメインローカル
            End If

            If rdbGlocal.Checked = True Then
                GroupFlg = GroupFlg Or ActiveDs.ADS_GROUP_TYPE_ENUM.ADS_GROUP_TYPE_GLOBAL_GROUP 'グローバル
            End If

            If rdbUniversal.Checked = True Then
                GroupFlg = GroupFlg Or ActiveDs.ADS_GROUP_TYPE_ENUM.ADS_GROUP_TYPE_UNIVERSAL_GROUP 'ユニバーサル
            End If

            ''グループの種類
            If rdbSecurity.Checked = True Then
                ' The security flag is the Integer -2147483648 (&H80000000), so GroupFlg stays a
                ' signed 32-bit value as groupType expects. For example, global plus security gives
                ' 2 Or &H80000000 = -2147483646.
                GroupFlg = GroupFlg Or ActiveDs.ADS_GROUP_TYPE_ENUM.ADS_GROUP_TYPE_SECURITY_ENABLED ''セキュリティ
            End If

            ' groupType is left unset when no scope or type option was chosen.
            If GroupFlg <> 0 Then
                ''FLAG操作
                dirEntGroup.Properties("groupType").Add(GroupFlg)
            End If

            dirEntGroup.CommitChanges()

            msg = "「" & dirEntParent.Properties("Name").Value.ToString & "」に" & "[" & txtname.Text & "]を作成しました。"

            dirEntGroup.Dispose()
            dirEntParent.Dispose()

            Call pub_fncLogOutPut(msg, "", False)

            Call MsgBox(msg, MsgBoxStyle.Information)

            Me.Close()

        Catch ex As Exception
            ' The final argument is True for error entries here and False for the success log.
            Dim procName As String = "cmdUpdate_Click"
            Call MsgBox("{" & procName & "}" & ex.Message, MsgBoxStyle.Critical)
            Call pub_fncLogOutPut(ex.Message, "{" & procName & "}", True)
        End Try


    End Sub

    Private Sub rdbSecurity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbSecurity.CheckedChanged
        ' A universal option that was already checked stays checked while disabled, which is why
        ' the update handler repeats this rule.
        If rdbSecurity.Checked = True Then
            ''セキュリティ追加の場合ユニバーサルは選択できない
            rdbUniversal.Enabled = False
        Else
            rdbUniversal.Enabled = True
        End If
    End Sub

    Private Sub dlgAddGroup_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        lblAdsPath.Text = Replace(Me.Tag.ToString, "LDAP://", "")

        ''初期値
        rdbGlocal.Checked = True

        ' Checking this fires rdbSecurity_CheckedChanged, which disables the universal option from
        ' the start.
        rdbSecurity.Checked = True

    End Sub
End Class
