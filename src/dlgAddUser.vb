' Creates an Active Directory user under the container whose ADsPath is carried in the form's Tag.
' The update button checks the required fields and asks for confirmation. It then binds to the
' parent with the shared credentials and creates and commits the user object. Next it sets the
' password, the account-control flags, the optional forced password change and, when chosen, deny
' entries on the change-password right, then commits a second time. The three checkbox handlers
' keep must-change-at-next-logon apart from never-expire and cannot-change, and any failure is
' shown, logged and, once the user exists, undone.
Imports System.DirectoryServices
Public Class dlgAddUser

    ''' <summary>
    ''' Bit flags of the userAccountControl attribute; cmdUpdate_Click ORs the chosen ones onto
    ''' UF_NORMAL_ACCOUNT.
    ''' </summary>
    Private Const UF_PASSWD_CANT_CHANGE As Integer = &H40
    Private Const UF_DONT_EXPIRE_PASSWD As Integer = &H10000
    Private Const UF_ACCOUNTDISABLE As Integer = &H2
    Private Const UF_NORMAL_ACCOUNT As Integer = &H200
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Closing here reports Cancel, while the success path in cmdUpdate_Click closes without
        ' setting a result.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub dlgAddUser_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.lblAdsPath.Text = Replace(Me.Tag.ToString(), "LDAP://", "")

    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click

        Dim fncName As String
        Dim strMsg As String
        Dim lngUAC As Integer
        lngUAC = 0

        ' Checks run in field order and stop at the first failure, so each click shows at most one
        ' message; both password fields must be filled and equal.
        If Me.txtname.Text = "" Then
            MsgBox("名前は必須です。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Me.txtuserPrincipalName.Text = "" Then
            MsgBox("ユーザー　ログオン名は必須です。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Me.txtsAMAccountName.Text = "" Then
            MsgBox("ユーザー　ログオン名（Windows2000以前）は必須です。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Me.txtPass.Text = "" Then
            MsgBox("新しいパスワードは必須です。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Me.txtPassConf.Text = "" Then
            MsgBox("パスワードの確認入力は必須です。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Me.txtPass.Text <> Me.txtPassConf.Text Then
            MsgBox("入力されているパスワードが一致しません。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' DefaultButton2 makes No the default, so pressing Enter cancels the creation.
        If MsgBox("登録してもよろしいですか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim ADPath As String
        ADPath = Me.Tag.ToString()

        Dim dirEntParent As DirectoryEntry
        Dim dirEntUser As DirectoryEntry
        Dim blnCreated As Boolean = False


        Try
            ' RefreshCache forces the bind now, so a bad path or bad credentials fail here, before
            ' any object is created.
            dirEntParent = New DirectoryEntry(ADPath, _
                                    pub_strAccount, _
                                    pub_strPassword)
            dirEntParent.RefreshCache()
        Catch ex As Exception
            fncName = "cmdUpdate_Click"
            MsgBox("{" & fncName & "}" & ex.Message, MsgBoxStyle.Critical)
            pub_fncLogOutPut(ex.Message, "{" & fncName & "}", True)
            Exit Sub
        End Try

        Try
            ' The relative name is CN= plus the display name, so a name already used in the
            ' container makes Add or the commit fail.
            dirEntUser = dirEntParent.Children.Add("CN=" & Me.txtname.Text, "user")

            dirEntUser.Properties("displayName").Add(Me.txtname.Text)
            dirEntUser.Properties("userPrincipalName").Add(Me.txtuserPrincipalName.Text)
            dirEntUser.Properties("sAMAccountName").Add(Me.txtsAMAccountName.Text)

            If Me.txtsn.Text <> "" Then
                dirEntUser.Properties("sn").Add(Me.txtsn.Text)
            End If
            If Me.txtgivenName.Text <> "" Then
                dirEntUser.Properties("givenName").Add(Me.txtgivenName.Text)
            End If

            ' This first commit creates the object, which setPassword and the security descriptor
            ' need; from here on blnCreated tells the catch that it must delete the user.
            dirEntUser.CommitChanges()
            blnCreated = True

            dirEntUser.Invoke("setPassword", New Object() {Me.txtPass.Text})

            'UserAccountControlを決定するために必要
            lngUAC = UF_NORMAL_ACCOUNT
            ' Example: cannot-change and never-expire checked give 0x200 Or 0x40 Or 0x10000 =
            ' 0x10240, and also checking disabled gives 0x10242.
            If Me.chkPASSWD_CANT_CHANGE.Checked = True Then
                lngUAC = lngUAC Or UF_PASSWD_CANT_CHANGE
            End If
            If Me.chkDONT_EXPIRE_PASSWORD.Checked = True Then
                lngUAC = lngUAC Or UF_DONT_EXPIRE_PASSWD
            End If
            If Me.chkACCOUNTDISABLE.Checked = True Then
                lngUAC = lngUAC Or UF_ACCOUNTDISABLE
            End If
            dirEntUser.Properties("userAccountControl").Value = lngUAC

            If Me.chkpwdLastSet.Checked = True Then
                ' A pwdLastSet of 0 makes the user change the password at next logon; the checkbox
                ' handlers stop this from being combined with never-expire or cannot-change.
                dirEntUser.Properties("pwdLastSet").Value = 0
            End If

            If Me.chkPASSWD_CANT_CHANGE.Checked = True Then

                Dim blnCannotChange As Boolean
                Dim sd As ActiveDs.IADsSecurityDescriptor
                Dim dacl As ActiveDs.IADsAccessControlList
                blnCannotChange = True '//ユーザーはパスワードを変更できない
                ' The descriptor is read, changed in place through its DACL and written back by
                ' InvokeSet; the change reaches the directory only with the second CommitChanges.
                sd = dirEntUser.InvokeGet("ntSecurityDescriptor")
                dacl = sd.DiscretionaryAcl
                Dim ace As ActiveDs.IADsAccessControlEntry

                ' The Everyone and SELF entries for the change-password right are switched from
                ' allowed object ACEs (5) to denied object ACEs (6), because the directory enforces
                ' the can't-change rule through the DACL.
                For Each ace In dacl
                    ' Only entries for the change-password right are touched, with ObjectType
                    ' compared in upper case; entries for trustees other than Everyone and SELF
                    ' stay unchanged.
                    If UCase(ace.ObjectType) <> CHANGE_PASSWORD_GUID Then Continue For
                    If ace.Trustee = "Everyone" Then
                        If blnCannotChange Then '//ユーザーはパスワードを変更できない
                            ace.AceType = 6
                        Else
                            ace.AceType = 5
                        End If
                    End If
                    If ace.Trustee = "NT AUTHORITY\SELF" Then
                        If blnCannotChange Then '//ユーザーはパスワードを変更できない
                            ace.AceType = 6
                        Else
                            ace.AceType = 5
                        End If
                    End If

                Next ace
                dirEntUser.InvokeSet("ntSecurityDescriptor", New Object() {sd})
            End If
            '/ユーザーアカウントの詳細設定



            dirEntUser.CommitChanges()
            ' The message takes the parent's Name and is built before both entries are disposed.
            strMsg = "「" & dirEntParent.Properties("Name").Value.ToString & "」に[" & txtname.Text & "]を作成しました。"
            dirEntUser.Dispose()
            dirEntParent.Dispose()

            pub_fncLogOutPut(strMsg, "", False)
            MsgBox(strMsg, MsgBoxStyle.Information)
            Me.Close()

        Catch ex As Exception
            ' A user that the first CommitChanges created is deleted again, so a retry from the
            ' dialog, which stays open, can create it.
            If blnCreated Then dirEntUser.DeleteTree()
            fncName = "cmdUpdate_Click"
            MsgBox("{" & fncName & "}" & ex.Message, MsgBoxStyle.Critical)
            pub_fncLogOutPut(ex.Message, "{" & fncName & "}", True)
            Exit Sub
        End Try

    End Sub

    Private Sub chkpwdLastSet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkpwdLastSet.CheckedChanged
        ' Setting Checked to False below raises this handler again, which exits because the box is
        ' then unchecked; if both conflicting boxes are on, both messages appear one after the
        ' other.
        If Me.chkpwdLastSet.Checked = True Then
            If Me.chkDONT_EXPIRE_PASSWORD.Checked = True Then
                MsgBox("[パスワードを無期限にする]が指定されました。" & vbCrLf & _
                       "ユーザーは次回ログオン時にパスワードの変更を要求されません。", MsgBoxStyle.Exclamation)
                Me.chkpwdLastSet.Checked = False

            End If
            If Me.chkPASSWD_CANT_CHANGE.Checked = True Then
                MsgBox("[ユーザーは次回ログオン時にパスワード変更が必要]と[ユーザーはパスワードを変更できない]" & vbCrLf & _
                       "の両方を同じユーザーに呈して選ぶことはできません。", MsgBoxStyle.Exclamation)
                Me.chkpwdLastSet.Checked = False
            End If
        End If
    End Sub

    Private Sub chkPASSWD_CANT_CHANGE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPASSWD_CANT_CHANGE.CheckedChanged
        ' Cannot-change is refused while must-change-at-next-logon is on, so this box is unchecked
        ' again and the earlier choice stays.
        If Me.chkPASSWD_CANT_CHANGE.Checked = True Then
            If Me.chkpwdLastSet.Checked = True Then
                MsgBox("[ユーザーは次回ログオン時にパスワード変更が必要]と[ユーザーはパスワードを変更できない]" & vbCrLf & _
                       "の両方を同じユーザーに呈して選ぶことはできません。", MsgBoxStyle.Exclamation)
                Me.chkPASSWD_CANT_CHANGE.Checked = False
            End If
        End If
    End Sub

    Private Sub chkDONT_EXPIRE_PASSWORD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDONT_EXPIRE_PASSWORD.CheckedChanged
        ' Never-expire wins over must-change: here the must-change box is the one cleared, not
        ' this one.
        If Me.chkDONT_EXPIRE_PASSWORD.Checked = True Then
            If Me.chkpwdLastSet.Checked = True Then
                MsgBox("[パスワードを無期限にする]が指定されました。" & vbCrLf & _
                       "ユーザーは次回ログオン時にパスワードの変更を要求されません。", MsgBoxStyle.Exclamation)
                Me.chkpwdLastSet.Checked = False

            End If
        End If
    End Sub
End Class
