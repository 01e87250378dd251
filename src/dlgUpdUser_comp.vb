' A dialog that shows one directory user's attributes and account-control flags and writes the
' chosen flags back. subGetData binds to the path held in Me.Tag using the shared pub_strAccount
' and pub_strPassword credentials, then fills the text boxes, the expiry and home-folder controls,
' and the flag check boxes. The UserFlags bits come from a second WinNT binding; the other flag
' bits come from the entry's userAccountControl. Loading runs on Shown, so Me.Tag must be set
' before the dialog is displayed. cmdUpdate_Click rebuilds userAccountControl from the check
' boxes, commits, and then calls subGetData again so the form shows what was stored.
Imports System.DirectoryServices
Imports System.Resources
Public Class dlgUpdUser_comp
    ''' <summary>
    ''' Closes with Cancel so the caller can tell that nothing was committed from this button.
    ''' </summary>
    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reads the entry named by Me.Tag into every control, resetting each flag box first so that a
    ''' reload after an update leaves no stale ticks.
    ''' </summary>
    Private Sub subGetData()


        Dim objData As DirectoryEntry
        Dim objWinNT As DirectoryEntry
        Dim objIADsUser As ActiveDs.IADsUser

        ' RefreshCache loads the attribute cache up front, so the Properties reads below come from
        ' one fetch.
        objData = New DirectoryEntry(Me.Tag.ToString(), pub_strAccount, pub_strPassword)
        objData.RefreshCache()
        objIADsUser = objData.NativeObject
        lblClass.Text = objData.SchemaClassName
        lblAdsPath.Text = CType(Me.Tag, String)

        ' An attribute the user lacks gives a Nothing Value, and assigning that to Text leaves the
        ' box empty instead of failing.
        txtsn.Text = objData.Properties("sn").Value
        txtgivenName.Text = objData.Properties("givenName").Value

        txtdisplayName.Text = objData.Properties("displayName").Value
        txtdescription.Text = objData.Properties("description").Value


        txtphysicalDeliveryOfficeName.Text = objData.Properties("physicalDeliveryOfficeName").Value
        txtmail.Text = objData.Properties("mail").Value
        txtcompany.Text = objData.Properties("company").Value
        txtdepartment.Text = objData.Properties("department").Value
        txttitle.Text = objData.Properties("title").Value


        txtuserPrincipalName.Text = objData.Properties("userPrincipalName").Value
        txtsAMAccountName.Text = objData.Properties("sAMAccountName").Value

        'アカウントの期限

        If objData.InvokeGet("AccountExpirationDate") = DateTime.FromFileTime(0) Or objData.InvokeGet("AccountExpirationDate") = #1/1/1970# Then
            ' The expiry counts as "none" when InvokeGet returns either the file-time zero value
            ' or the epoch literal. The picker is then disabled and parked on today.
            Me.rdoNone.Checked = True
            rdoLimit.Checked = False
            dtpLimit.Enabled = False
            dtpLimit.Value = Today
        Else
            rdoNone.Checked = False
            rdoLimit.Checked = True
            dtpLimit.Enabled = True
            ' Any other value is taken as a real expiry date and shown in the enabled picker.
            dtpLimit.Value = CDate(objData.InvokeGet("AccountExpirationDate"))

        End If

        'ユーザープロファイル
        txtprofilePath.Text = objData.Properties("profilePath").Value
        txtscriptPath.Text = objData.Properties("scriptPath").Value

        'cmbhomeDrive
        cmbhomeDrive.Items.Clear()
        ' Character codes 68 through 90 produce the 23 entries "D:" to "Z:".
        For i As Integer = 68 To 90


            cmbhomeDrive.Items.Add(Chr(i) & ":")

        Next
        ' A missing homeDrive compares equal to "" under late binding, so users without one take
        ' the local-path branch. Users with one take the mapped-drive branch.
        If objData.Properties("homeDrive").Value = "" Then

            txthomeDirectory1.Enabled = True

            cmbhomeDrive.Enabled = False

            txthomeDirectory2.Enabled = False

            rdoLocal.Checked = True

            rdoNetDrive.Checked = False

            ' In local mode homeDirectory goes in the first box, and the drive list and second box
            ' stay disabled.
            txthomeDirectory1.Text = objData.Properties("homeDirectory").Value


        Else
            txthomeDirectory1.Enabled = False

            cmbhomeDrive.Enabled = True

            txthomeDirectory2.Enabled = True

            rdoLocal.Checked = False

            rdoNetDrive.Checked = True

            ' In mapped mode the drive letter and the directory are split across the combo and the
            ' second box.
            cmbhomeDrive.Text = objData.Properties("homeDrive").Value
            txthomeDirectory2.Text = objData.Properties("homeDirectory").Value

        End If



        ' A second binding through the WinNT provider, named by the root domain path and the
        ' trimmed sAMAccountName, is what supplies UserFlags. objIADsUser is overwritten with it,
        ' so the earlier NativeObject value is not used afterwards.
        objWinNT = New DirectoryEntry()
        objWinNT.Username = pub_strAccount
        objWinNT.Password = pub_strPassword
        objWinNT.Path = "WinNT://" & pub_strRootDomainPath.Trim & "/" & _
        CStr(objData.Properties("sAMAccountName").Value).Trim & ",user"
        objIADsUser = objWinNT.NativeObject

        ' Clearing every box first matters because each check below only ever sets a box to True.
        chkPASSWD_NOTREQD.Checked = False
        chkPASSWD_CANT_CHANGE.Checked = False
        chkDONT_EXPIRE_PASSWORD.Checked = False
        chkENCRYPTED_TEXT_PWD_ALLOWED.Checked = False
        chkACCOUNTDISABLE.Checked = False
        chkSMARTCARD_REQUIRED.Checked = False
        chkTRUSTED_FOR_DELEGATION.Checked = False
        chkNOT_DELEGATED.Checked = False
        chkUSE_DES_KEY_ONLY.Checked = False
        chkDONT_REQ_PREAUTH.Checked = False
        chkLOCKOUT.Checked = False


        ' Some bits are only announced with a message box and have no check box. They are shown to
        ' the operator and not kept on the form.
        If (objData.Properties("userAccountControl").Value And SCRIPT) = SCRIPT Then MsgBox("SCRIPT")

        If (objData.Properties("userAccountControl").Value And ACCOUNTDISABLE) = ACCOUNTDISABLE Then

            chkACCOUNTDISABLE.Checked = True

        End If


        If (objData.Properties("userAccountControl").Value And HOMEDIR_REQUIRED) = HOMEDIR_REQUIRED Then MsgBox("HOMEDIR_REQUIRED")

        ' LOCKOUT, PASSWD_NOTREQD and PASSWD_CANT_CHANGE are tested against the WinNT UserFlags.
        ' The other flags are tested against the LDAP userAccountControl.
        If (CObj(objIADsUser).UserFlags And LOCKOUT) = LOCKOUT Then

            Me.chkLOCKOUT.Checked = True


        End If
        If (CObj(objIADsUser).UserFlags And PASSWD_NOTREQD) = PASSWD_NOTREQD Then

            MsgBox("PASSWD_NOTREQD")
            chkPASSWD_NOTREQD.Checked = True

        End If

        If (CObj(objIADsUser).UserFlags And PASSWD_CANT_CHANGE) = PASSWD_CANT_CHANGE Then

            chkPASSWD_CANT_CHANGE.Checked = True

        End If

        If (objData.Properties("userAccountControl").Value And ENCRYPTED_TEXT_PWD_ALLOWED) = ENCRYPTED_TEXT_PWD_ALLOWED Then
            chkENCRYPTED_TEXT_PWD_ALLOWED.Checked = True
        End If

        If (objData.Properties("userAccountControl").Value And TEMP_DUPLICATE_ACCOUNT) = TEMP_DUPLICATE_ACCOUNT Then MsgBox("TEMP_DUPLICATE_ACCOUNT")
        ' This test has an empty body, so NORMAL_ACCOUNT leaves no trace on the form.
        If (objData.Properties("userAccountControl").Value And NORMAL_ACCOUNT) = NORMAL_ACCOUNT Then
        End If

        If (objData.Properties("userAccountControl").Value And INTERDOMAIN_TRUST_ACCOUNT) = INTERDOMAIN_TRUST_ACCOUNT Then

            MsgBox("INTERDOMAIN_TRUST_ACCOUNT")

        End If

        If (objData.Properties("userAccountControl").Value And WORKSTATION_TRUST_ACCOUNT) = WORKSTATION_TRUST_ACCOUNT Then

            MsgBox("WORKSTATION_TRUST_ACCOUNT")

        End If

        If (objData.Properties("userAccountControl").Value And SERVER_TRUST_ACCOUNT) = SERVER_TRUST_ACCOUNT Then

            MsgBox("SERVER_TRUST_ACCOUNT")

        End If

        If (objData.Properties("userAccountControl").Value And DONT_EXPIRE_PASSWORD) = DONT_EXPIRE_PASSWORD Then

            chkDONT_EXPIRE_PASSWORD.Checked = True

        End If

        If (objData.Properties("userAccountControl").Value And MNS_LOGON_ACCOUNT) = MNS_LOGON_ACCOUNT Then

            MsgBox("MNS_LOGON_ACCOUNT")

        End If


        If (objData.Properties("userAccountControl").Value And SMARTCARD_REQUIRED) = SMARTCARD_REQUIRED Then

            chkSMARTCARD_REQUIRED.Checked = True

        End If

        If (objData.Properties("userAccountControl").Value And TRUSTED_FOR_DELEGATION) = TRUSTED_FOR_DELEGATION Then

            chkTRUSTED_FOR_DELEGATION.Checked = True

        End If

        If (objData.Properties("userAccountControl").Value And NOT_DELEGATED) = NOT_DELEGATED Then

            chkNOT_DELEGATED.Checked = True

        End If

        If (objData.Properties("userAccountControl").Value And USE_DES_KEY_ONLY) = USE_DES_KEY_ONLY Then

            chkUSE_DES_KEY_ONLY.Checked = True

        End If

        If (objData.Properties("userAccountControl").Value And DONT_REQ_PREAUTH) = DONT_REQ_PREAUTH Then

            chkDONT_REQ_PREAUTH.Checked = True

        End If

        If (objData.Properties("userAccountControl").Value And PASSWORD_EXPIRED) = PASSWORD_EXPIRED Then _
            MsgBox("PASSWORD_EXPIRED")

        If (objData.Properties("userAccountControl").Value And TRUSTED_TO_AUTH_FOR_DELEGATION) = TRUSTED_TO_AUTH_FOR_DELEGATION _
         Then MsgBox("TRUSTED_TO_AUTH_FOR_DELEGATION")


        ' An exception from the helper is shown and logged under the procedure name, and
        ' subGetData itself does not fail.
        Try

            ' Passes the bound entry and the two list views to the shared helper. The third
            ' argument is passed as Nothing.
            Call AddPathAndProperties2(objData, lvPro, Nothing, lvGroup)

            objData.Dispose()

        Catch exc As Exception

            Dim strProcName As String
            strProcName = "subGetData"

            MsgBox("{" & strProcName & "}" & exc.Message,  _
                 MsgBoxStyle.Critical)
            pub_fncLogOutPut(exc.Message, "{" & strProcName & "}", True)


        End Try

    End Sub
    ''' <summary>
    ''' Loading on Shown, not Load, means the form is already visible when any message box from
    ''' subGetData appears. The first tab is then selected.
    ''' </summary>
    Private Sub dlgUser_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Call subGetData()
        Me.tabObj.SelectTab(0)
    End Sub
    ''' <summary>
    ''' Writes back only userAccountControl, IsAccountLocked and pwdLastSet. The text boxes, expiry
    ''' and home-folder controls are not saved here.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim rtn As MsgBoxResult
        ' DefaultButton2 makes No the default, so pressing Enter does not commit.
        rtn = MsgBox("登録してもよろしいですか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2)

        If rtn = MsgBoxResult.Yes Then
            Dim objDE As DirectoryEntry

            Try

                objDE = New DirectoryEntry(Me.Tag.ToString(), pub_strAccount, pub_strPassword)
                objDE.RefreshCache()
                ' The value restarts from NORMAL_ACCOUNT and each ticked box ORs in one bit. For
                ' example, if only ACCOUNTDISABLE and DONT_EXPIRE_PASSWORD are ticked, the result
                ' is NORMAL_ACCOUNT Or ACCOUNTDISABLE Or DONT_EXPIRE_PASSWORD, and every other bit
                ' the entry had before is dropped.
                objDE.Properties("userAccountControl").Value = NORMAL_ACCOUNT

                ' Message-only tests like this one read the value being built, so they can see
                ' only bits already ORed in above.
                If (objDE.Properties("userAccountControl").Value And SCRIPT) = SCRIPT Then MsgBox("SCRIPT")

                If chkACCOUNTDISABLE.Checked = True Then

                    objDE.Properties("userAccountControl").Value = objDE.Properties("userAccountControl").Value Or ACCOUNTDISABLE

                End If


                If (objDE.Properties("userAccountControl").Value And HOMEDIR_REQUIRED) = HOMEDIR_REQUIRED Then MsgBox("HOMEDIR_REQUIRED")

                If chkLOCKOUT.Checked = True Then

                    ' LOCKOUT is read from WinNT UserFlags in subGetData but is written here into
                    ' userAccountControl.
                    objDE.Properties("userAccountControl").Value = objDE.Properties("userAccountControl").Value Or LOCKOUT

                End If

                If chkPASSWD_NOTREQD.Checked = True Then

                    MsgBox("PASSWD_NOTREQD")
                    chkPASSWD_NOTREQD.Checked = True
                    objDE.Properties("userAccountControl").Value = objDE.Properties("userAccountControl").Value Or PASSWD_NOTREQD

                End If

                If chkPASSWD_CANT_CHANGE.Checked = True Then


                    MsgBox("PASSWD_CANT_CHANGE")
                    chkPASSWD_CANT_CHANGE.Checked = True
                    objDE.Properties("userAccountControl").Value = objDE.Properties("userAccountControl").Value Or PASSWD_CANT_CHANGE

                End If

                If chkENCRYPTED_TEXT_PWD_ALLOWED.Checked = True Then


                    chkENCRYPTED_TEXT_PWD_ALLOWED.Checked = True
                    objDE.Properties("userAccountControl").Value = objDE.Properties("userAccountControl").Value Or ENCRYPTED_TEXT_PWD_ALLOWED

                End If

                If (objDE.Properties("userAccountControl").Value And TEMP_DUPLICATE_ACCOUNT) = TEMP_DUPLICATE_ACCOUNT Then

                    MsgBox("TEMP_DUPLICATE_ACCOUNT")

                End If

                If (objDE.Properties("userAccountControl").Value And NORMAL_ACCOUNT) = NORMAL_ACCOUNT Then


                End If

                If (objDE.Properties("userAccountControl").Value And INTERDOMAIN_TRUST_ACCOUNT) = INTERDOMAIN_TRUST_ACCOUNT Then

                    MsgBox("INTERDOMAIN_TRUST_ACCOUNT")

                End If

                If (objDE.Properties("userAccountControl").Value And WORKSTATION_TRUST_ACCOUNT) = WORKSTATION_TRUST_ACCOUNT Then

                    MsgBox("WORKSTATION_TRUST_ACCOUNT")

                End If

                If (objDE.Properties("userAccountControl").Value And SERVER_TRUST_ACCOUNT) = SERVER_TRUST_ACCOUNT Then

                    MsgBox("SERVER_TRUST_ACCOUNT")

                End If

                If chkDONT_EXPIRE_PASSWORD.Checked = True Then

                    objDE.Properties("userAccountControl").Value = objDE.Properties("userAccountControl").Value Or DONT_EXPIRE_PASSWORD

                End If

                If (objDE.Properties("userAccountControl").Value And MNS_LOGON_ACCOUNT) = MNS_LOGON_ACCOUNT Then

                    MsgBox("MNS_LOGON_ACCOUNT")

                End If

                If chkSMARTCARD_REQUIRED.Checked = True Then

                    objDE.Properties("userAccountControl").Value = objDE.Properties("userAccountControl").Value Or SMARTCARD_REQUIRED

                End If

                If chkTRUSTED_FOR_DELEGATION.Checked = True Then

                    objDE.Properties("userAccountControl").Value = objDE.Properties("userAccountControl").Value Or TRUSTED_FOR_DELEGATION

                End If

                If chkNOT_DELEGATED.Checked = True Then

                    objDE.Properties("userAccountControl").Value = objDE.Properties("userAccountControl").Value Or NOT_DELEGATED

                End If

                If chkUSE_DES_KEY_ONLY.Checked = True Then

                    objDE.Properties("userAccountControl").Value = objDE.Properties("userAccountControl").Value Or USE_DES_KEY_ONLY

                End If

                If chkDONT_REQ_PREAUTH.Checked = True Then

                    objDE.Properties("userAccountControl").Value = objDE.Properties("userAccountControl").Value Or DONT_REQ_PREAUTH

                End If

                If (objDE.Properties("userAccountControl").Value And PASSWORD_EXPIRED) = PASSWORD_EXPIRED Then


                    MsgBox("PASSWORD_EXPIRED")

                End If
                If (objDE.Properties("userAccountControl").Value And TRUSTED_TO_AUTH_FOR_DELEGATION) = TRUSTED_TO_AUTH_FOR_DELEGATION Then



                    MsgBox("TRUSTED_TO_AUTH_FOR_DELEGATION")


                End If
                ' Assigning False to IsAccountLocked through ADSI clears any lockout, whatever
                ' chkLOCKOUT shows.
                objDE.InvokeSet("IsAccountLocked", False)
                ' Setting -1 in pwdLastSet makes the directory stamp the current time on commit.
                objDE.Properties("pwdLastSet").Value = -1
                ' Nothing reaches the directory until this call. An exception anywhere above
                ' leaves the entry unchanged.
                objDE.CommitChanges()
                objDE.Dispose()
                ' The reload runs after Dispose, so it opens a fresh binding and shows the stored
                ' state.
                Call subGetData()

                MsgBox("完了しました。", MsgBoxStyle.Information)

            Catch exc As Exception

                Dim strProcName As String
                strProcName = "cmdUpdate_Click"
                MsgBox("{" & strProcName & "}" & exc.Message, MsgBoxStyle.Critical)
                pub_fncLogOutPut(exc.Message, "{" & strProcName & "}", True)

            End Try

        Else

            ' Answering No leaves the form and the directory untouched.
            Exit Sub

        End If
    End Sub

End Class
