' Edits one directory user object whose ADsPath is held in the form's Tag, binding each time with
' the shared account and password. When the form is shown, subGetData reads the user's attributes
' into the text boxes, the expiry radio buttons and date picker, the home folder controls and the
' lists. cmdUpdate_Click validates the input, writes each field back, reconciles group membership
' against the groups listed in lvGroup, commits, and then calls subGetData again so the form shows
' what was stored. The add and remove buttons change lvGroup only on screen until an update runs.
' Two shared helpers enable or disable the related inputs whenever a radio button changes.
Imports System.DirectoryServices

Public Class dlgUpdUser

    ''' <summary>
    ''' Closing always reports Cancel to the caller, even after an update has already been
    ''' committed.
    ''' </summary>
    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Binds to the user, reloads its attribute cache and fills every control from it. It runs on
    ''' first display and again after each successful update.
    ''' </summary>
    Private Sub subGetData()
        '***************************************************************************
        '機能      : 処理実行データ取得
        '返り値    : 
        '機能説明  : 
        '備考      : 
        '***************************************************************************
        Try
            '【変数定義】
            Dim oDe As DirectoryEntry = Nothing
            Dim intDrive As Integer

            ' Tag must hold a full ADsPath. A bad path or bad credentials makes RefreshCache
            ' throw, which jumps to the Catch before any control is filled.
            oDe = New DirectoryEntry(Me.Tag.ToString, pub_strAccount, pub_strPassword)
            oDe.RefreshCache()

            lblClass.Text = oDe.SchemaClassName
            lblAdsPath.Text = Me.Tag

            txtsn.Text = CStr(oDe.Properties("sn").Value)
            txtgivenName.Text = CStr(oDe.Properties("givenName").Value)
            txtdisplayName.Text = CStr(oDe.Properties("displayName").Value)
            txtdescription.Text = CStr(oDe.Properties("description").Value)
            txtphysicalDeliveryOfficeName.Text = CStr(oDe.Properties("physicalDeliveryOfficeName").Value)
            txtmail.Text = CStr(oDe.Properties("mail").Value)
            txtcompany.Text = CStr(oDe.Properties("company").Value)
            txtdepartment.Text = CStr(oDe.Properties("department").Value)
            txttitle.Text = CStr(oDe.Properties("title").Value)
            txtuserPrincipalName.Text = CStr(oDe.Properties("userPrincipalName").Value)
            txtsAMAccountName.Text = CStr(oDe.Properties("sAMAccountName").Value)

            ' These two values both count as "no expiry": FILETIME 0 in local time, and the date
            ' that ADSI returns for an account that never expires.
            If oDe.InvokeGet("AccountExpirationDate") = DateTime.FromFileTime(0) Or oDe.InvokeGet("AccountExpirationDate") = #1/1/1970# Then
                Me.rdoNone.Checked = True
                Me.rdoLimit.Checked = False
                Me.dtpLimit.Enabled = False
                ' With no expiry, the picker is parked on today, so switching to a limit starts
                ' from the current date.
                Me.dtpLimit.Value = Today()
            Else
                Me.rdoNone.Checked = False
                Me.rdoLimit.Checked = True
                Me.dtpLimit.Enabled = True
                ' This subtracts the day that cmdUpdate_Click adds on save. An expiry stored as
                ' the start of day D+1 shows as day D in the picker.
                Me.dtpLimit.Value = CDate(oDe.InvokeGet("AccountExpirationDate")).AddDays(-1)
            End If

            txtprofilePath.Text = CStr(oDe.Properties("profilePath").Value)
            txtscriptPath.Text = CStr(oDe.Properties("scriptPath").Value)

            ' The list is cleared first so that reloading after an update does not duplicate
            ' entries. Codes 68 to 90 give 23 entries, D: through Z:.
            Me.cmbhomeDrive.Items.Clear()
            For intDrive = Asc("D") To Asc("Z")
                Me.cmbhomeDrive.Items.Add(Chr(intDrive) & ":")
            Next

            ' Both path boxes and the drive are blanked so the inactive mode never keeps a value
            ' from an earlier load.
            Me.txthomeDirectory1.Text = ""
            Me.txthomeDirectory2.Text = ""
            Me.cmbhomeDrive.Text = ""

            ' An empty or unset homeDrive selects local-path mode, with homeDirectory in the first
            ' box. Otherwise the drive letter and the network path fill the second pair of
            ' controls.
            If oDe.Properties("homeDrive").Value = "" Then
                Me.txthomeDirectory1.Enabled = True
                Me.cmbhomeDrive.Enabled = False
                Me.txthomeDirectory2.Enabled = False
                Me.rdoLocalDrive.Checked = True
                Me.rdoNetDrive.Checked = False
                txthomeDirectory1.Text = CStr(oDe.Properties("homeDirectory").Value)
            Else
                Me.txthomeDirectory1.Enabled = False
                Me.cmbhomeDrive.Enabled = True
                Me.txthomeDirectory2.Enabled = True
                Me.rdoLocalDrive.Checked = False
                Me.rdoNetDrive.Checked = True
                Me.cmbhomeDrive.Text = CStr(oDe.Properties("homeDrive").Value)
                txthomeDirectory2.Text = CStr(oDe.Properties("homeDirectory").Value)
            End If

            '一覧の更新
            Call AddPathAndProperties2(oDe, lvPro, Nothing, lvGroup)
            ' The entry is released only after the lists have been filled from it. The lvGroup
            ' contents are what cmdUpdate_Click later treats as the wanted set of groups.
            oDe.Dispose()
        Catch ex As Exception
            Dim strFncName As String

            '★関数名
            strFncName = "subGetData"

            ' The error is shown and logged with the method name in braces. The form stays open
            ' with whatever fields were filled before the failure.
            MsgBox("{" & strFncName & "}" & ex.Message, MsgBoxStyle.Critical)

            '★ログ出力
            pub_fncLogOutPut(ex.Message, "{" & strFncName & "}", True)
        End Try
    End Sub

    ''' <summary>
    ''' Shown fires once, after the form first becomes visible, so loading happens with the form on
    ''' screen; the first tab is then selected.
    ''' </summary>
    Private Sub dlgUser_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call subGetData()
        Me.tabObj.SelectTab(0)
    End Sub

    ''' <summary>
    ''' Validates, asks for confirmation, writes attributes and membership, then reloads. Any
    ''' exception is reported and logged, and the form stays open.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        ' sAMAccountName is required because it is written later without any empty check. In
        ' network-drive mode, both a drive and a path are required.
        If txtsAMAccountName.Text = "" Then
            MsgBox("[ユーザー　ログオン名（Windows2000以前）]が入力されていません。", MsgBoxStyle.Exclamation)
            Exit Sub

        ElseIf rdoNetDrive.Checked = True Then
            If cmbhomeDrive.Text = "" Then
                MsgBox("[ユーザープロファイル]で[接続ドライブ]を選択した場合はドライブを選択してください。", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If txthomeDirectory2.Text = "" Then
                MsgBox("[パス]が入力されていません。", MsgBoxStyle.Exclamation)
                Exit Sub
            ElseIf txthomeDirectory2.Text <> "" Then
                If cmbhomeDrive.Text = "" Then
                    MsgBox("[ドライブ]が選択されていません。", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If
        End If

        ' DefaultButton2 makes No the default, so pressing Enter at the prompt does not save.
        If MsgBox("更新してもよろしいですか？", _
                  MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) _
                   = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            '【変数定義】
            Dim oDe As DirectoryEntry = Nothing
            Dim deGroup As DirectoryEntry

            Dim strMsg As String
            '---------------------------------------

            '処理開始
            ' ADへ接続
            oDe = New DirectoryEntry(Me.Tag.ToString, pub_strAccount, pub_strPassword)

            ' The cache is loaded before any edit so that memberOf and distinguishedName reflect
            ' the stored object for the group loops below.
            oDe.RefreshCache()

            ' Each optional text attribute follows the same rule: empty text assigns Nothing,
            ' which removes the attribute on commit instead of storing an empty string.
            If txtsn.Text = "" Then
                oDe.Properties("sn").Value = Nothing
            Else
                oDe.Properties("sn").Value = txtsn.Text
            End If
            If txtgivenName.Text = "" Then
                oDe.Properties("givenName").Value = Nothing
            Else
                oDe.Properties("givenName").Value = txtgivenName.Text
            End If
            If txtdisplayName.Text = "" Then
                oDe.Properties("displayName").Value = Nothing
            Else
                oDe.Properties("displayName").Value = txtdisplayName.Text
            End If
            If txtdescription.Text = "" Then
                oDe.Properties("description").Value = Nothing
            Else
                oDe.Properties("description").Value = txtdescription.Text
            End If
            If txtphysicalDeliveryOfficeName.Text = "" Then
                oDe.Properties("physicalDeliveryOfficeName").Value = Nothing
            Else
                oDe.Properties("physicalDeliveryOfficeName").Value = txtphysicalDeliveryOfficeName.Text
            End If
            If txtmail.Text = "" Then
                oDe.Properties("mail").Value = Nothing
            Else
                oDe.Properties("mail").Value = txtmail.Text
            End If

            If txtcompany.Text = "" Then
                oDe.Properties("company").Value = Nothing
            Else
                oDe.Properties("company").Value = txtcompany.Text
            End If
            If txtdepartment.Text = "" Then
                oDe.Properties("department").Value = Nothing
            Else
                oDe.Properties("department").Value = txtdepartment.Text
            End If
            If txttitle.Text = "" Then
                oDe.Properties("title").Value = Nothing
            Else
                oDe.Properties("title").Value = txttitle.Text
            End If

            If txtuserPrincipalName.Text = "" Then
                oDe.Properties("userPrincipalName").Value = Nothing
            Else
                oDe.Properties("userPrincipalName").Value = txtuserPrincipalName.Text
            End If
            ' Written unconditionally; the check at the top of the method guarantees it is not
            ' empty.
            oDe.Properties("sAMAccountName").Value = txtsAMAccountName.Text

            If Me.rdoLimit.Checked = True Then
                ' Picking day D stores the start of day D+1 in local time, as a FILETIME written
                ' as a decimal string, so the account works through all of day D.
                oDe.Properties("accountExpires").Value = Me.dtpLimit.Value.AddDays(1).ToFileTime.ToString
            Else
                ' Writes FILETIME 0, which the load step treats as "none", so the dialog shows
                ' "none" again after a save.
                Call oDe.InvokeSet("AccountExpirationDate", DateTime.FromFileTime(0))
            End If

            If txtprofilePath.Text = "" Then
                oDe.Properties("profilePath").Value = Nothing
            Else
                oDe.Properties("profilePath").Value = txtprofilePath.Text
            End If
            If txtscriptPath.Text = "" Then
                oDe.Properties("scriptPath").Value = Nothing
            Else
                oDe.Properties("scriptPath").Value = txtscriptPath.Text
            End If

            ' Local mode clears homeDrive so the next load takes the local-path branch.
            If rdoLocalDrive.Checked = True Then
                oDe.Properties("homeDrive").Value = Nothing
                If Me.txthomeDirectory1.Text = "" Then
                    oDe.Properties("homeDirectory").Value = Nothing
                Else
                    oDe.Properties("homeDirectory").Value = Me.txthomeDirectory1.Text
                End If
            Else
                If Me.cmbhomeDrive.Text = "" Then
                    oDe.Properties("homeDrive").Value = Nothing
                Else
                    oDe.Properties("homeDrive").Value = Me.cmbhomeDrive.Text
                End If
                If Me.txthomeDirectory2.Text = "" Then
                    oDe.Properties("homeDirectory").Value = Nothing
                Else
                    oDe.Properties("homeDirectory").Value = Me.txthomeDirectory2.Text
                End If
            End If

            Dim strAdsPath As String
            For Each lviGroup As ListViewItem In lvGroup.Items
                strAdsPath = lviGroup.SubItems(3).Text

                deGroup = New DirectoryEntry("LDAP://" & strAdsPath, pub_strAccount, pub_strPassword)
                deGroup.RefreshCache()
                deGroup.Dispose()
            Next

            'グループからユーザーを削除
            Dim strGROUP As String
            ' Removes the user from each group it belongs to that is no longer listed, then the
            ' next loop adds it to each listed group it is not yet in. Groups kept in the list are
            ' not touched, so an exception in the add loop leaves their memberships in place.
            For Each strGROUP In oDe.Properties("memberOf")
                ' The search covers subitems, matches whole text only and starts at item 0, so a
                ' name equal to any column of any listed item counts as kept.
                If lvGroup.FindItemWithText(strGROUP, True, 0, False) IsNot Nothing Then Continue For
                deGroup = New DirectoryEntry("LDAP://" & strGROUP, pub_strAccount, pub_strPassword)
                deGroup.RefreshCache()
                ' Membership lives in the group's member attribute. Each group is committed at
                ' once, independently of the user's own CommitChanges.
                deGroup.Properties("member").Remove(oDe.Properties("distinguishedName").Value)
                deGroup.CommitChanges()
                deGroup.Dispose()
            Next

            'グループにユーザーを追加
            For Each lviGroup As ListViewItem In lvGroup.Items
                strAdsPath = lviGroup.SubItems(3).Text
                ' memberOf comes from the cache loaded before the edits, so groups just removed
                ' above are still compared against their pre-update state.
                If oDe.Properties("memberOf").Contains(strAdsPath) Then Continue For

                deGroup = New DirectoryEntry("LDAP://" & strAdsPath, pub_strAccount, pub_strPassword)
                deGroup.RefreshCache()
                deGroup.Properties("member").Add(oDe.Properties("distinguishedName").Value)
                deGroup.CommitChanges()
                deGroup.Dispose()
            Next

            '処理結果メッセージ
            strMsg = "「" & oDe.Properties("Name").Value.ToString & "」を更新しました。"

            ' User attributes are committed only after all group changes. If a group commit fails,
            ' earlier group commits stay in place while the attribute edits are never written.
            oDe.CommitChanges()
            oDe.Dispose()

            ' Reloading shows the stored result, including the expiry converted back to the
            ' picker's day and the refreshed lists.
            Call subGetData()

            '★ログ出力
            pub_fncLogOutPut(strMsg, "", False)

            MsgBox(strMsg, MsgBoxStyle.Information)

        Catch ex As Exception
            Dim strFncName As String

            '★関数名
            strFncName = "cmdUpdate_Click"

            MsgBox("{" & strFncName & "}" & ex.Message, MsgBoxStyle.Critical)

            '★ログ出力
            pub_fncLogOutPut(ex.Message, "{" & strFncName & "}", True)

        End Try
    End Sub

    Private Sub cmdGroupAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGroupAdd.Click
        ' The user's path is passed on through Tag. pub_strSelectValue is read only after the
        ' modal dialog returns.
        dlgGroupList.Tag = Me.Tag
        dlgGroupList.ShowDialog()

#Region "所属するグループに [dlgGroupList] で選択した（新規）所属するグループを追加する"
        If pub_strSelectValue IsNot Nothing Then
            Dim strGroupItem() As String
            Dim blnCheck As Boolean


            ' Each selected row needs at least four strings, and index 3 is compared with column 3
            ' of the listed groups. A group already listed is skipped, so adding it twice changes
            ' nothing. The directory is untouched until an update runs.
            For Each strSelectRow As String() In pub_strSelectValue
                blnCheck = True

                For Each lviGroup As ListViewItem In lvGroup.Items
                    Dim strAdsPath As String

                    strAdsPath = lviGroup.SubItems(3).Text

                    If strAdsPath = strSelectRow(3) Then blnCheck = False
                Next

                If blnCheck Then
                    strGroupItem = New String() {strSelectRow(0), strSelectRow(1), strSelectRow(2), strSelectRow(3)}
                    Me.lvGroup.Items.Add(New ListViewItem(strGroupItem))
                End If
            Next

        End If
#End Region

    End Sub

    Private Sub cmdGroupRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGroupRemove.Click
        If Me.lvGroup.SelectedItems.Count <> 0 Then
            ' Only the first selected item is removed. The real membership is dropped on the next
            ' update.
            Me.lvGroup.SelectedItems(0).Remove()
            Me.lvGroup.Refresh()
        End If
    End Sub

    Private Sub rdoNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNone.CheckedChanged
        Call subChangeLimitDate()
    End Sub
    Private Sub rdoLimit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoLimit.CheckedChanged
        Call subChangeLimitDate()
    End Sub
    ''' <summary>
    ''' Both expiry radio buttons call this. While neither is checked, between the two
    ''' CheckedChanged events, the picker keeps its current state.
    ''' </summary>
    Private Sub subChangeLimitDate()
        '***************************************************************************
        '機能      : アカウントの期限のコントロール制御
        '返り値    : なし
        '機能説明  : 
        '備考      : 
        '***************************************************************************
        If Me.rdoNone.Checked Then
            Me.dtpLimit.Enabled = False
        ElseIf Me.rdoLimit.Checked Then
            Me.dtpLimit.Enabled = True
        End If
    End Sub

    Private Sub rdoLocal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoLocalDrive.CheckedChanged
        Call subChangeDrive()
    End Sub
    Private Sub rdoNetDrive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNetDrive.CheckedChanged
        Call subChangeDrive()
    End Sub
    ''' <summary>
    ''' Mirrors the enable states that subGetData sets for the home folder, so the controls match
    ''' whichever radio button the user picks.
    ''' </summary>
    Private Sub subChangeDrive()
        '***************************************************************************
        '機能      : ホームフォルダのコントロール制御
        '返り値    : なし
        '機能説明  : 
        '備考      : 
        '***************************************************************************
        If rdoLocalDrive.Checked = True Then
            Me.txthomeDirectory1.Enabled = True
            Me.cmbhomeDrive.Enabled = False
            Me.txthomeDirectory2.Enabled = False
        ElseIf rdoNetDrive.Checked = True Then
            Me.txthomeDirectory1.Enabled = False
            Me.cmbhomeDrive.Enabled = True
            Me.txthomeDirectory2.Enabled = True
        End If
    End Sub

End Class
