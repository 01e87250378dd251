Imports System.DirectoryServices
Imports System.Security.AccessControl
Imports ADTOOL_PRO

<TestFixture>
Public Class AccountJobTests
    Inherits DirectoryTest

    Private Const NewPassword As String = "Nine#Pass99"
    Private Shared ReadOnly ChangePassword As New Guid("ab721a53-1e2f-11d0-9819-00aa0040529b")

    ''' <summary>
    ''' Creates a bare user directly under TestOu through the base class's Create and returns its
    ''' DN, which the tests pass to Read and compare with list sub-item text. The sAMAccountName is
    ''' prefixed with TestOuName so that accounts made by different test OUs do not collide.
    ''' </summary>
    Private Function NewUser(ByVal name As String) As String
        Return Create(TestOu, "CN=" & name, "user", "sAMAccountName", TestOuName & name)
    End Function

    ''' <summary>
    ''' Drives dlgAddUser from start to finish. The answerer is created before the dialog, so it
    ''' records every message box raised while the dialog is shown and submitted. The check callback
    ''' runs after the default values are typed, so a test can override any box or tick any option
    ''' before cmdUpdate is clicked.
    ''' </summary>
    Private Function AddUser(ByVal name As String, ByVal check As Action(Of dlgAddUser)) As MsgBoxAnswerer
        Dim answerer As New MsgBoxAnswerer
        Using dialog As New dlgAddUser
            ' Tag carries the ADsPath of the container that the new user is created in.
            dialog.Tag = "LDAP://" & TestOu
            ' The boxes are filled only after the dialog is shown, so any values the dialog sets
            ' while loading are replaced by the test's values.
            ShowAndWait(dialog)
            dialog.txtname.Text = name
            ' The UPN is built as sAMAccountName@Domain, and CanLogOn later binds with exactly
            ' this name.
            dialog.txtuserPrincipalName.Text = TestOuName & name & "@" & Domain
            dialog.txtsAMAccountName.Text = TestOuName & name
            dialog.txtPass.Text = NewPassword
            dialog.txtPassConf.Text = NewPassword
            ' This runs last, so whatever the callback sets wins over the defaults above.
            check(dialog)
            dialog.cmdUpdate.PerformClick()
        End Using
        ' The answerer is disposed explicitly instead of through Using, so it can still be
        ' returned and its Messages read by the caller.
        answerer.Dispose()
        Return answerer
    End Function

    ''' <summary>
    ''' Constructing a DirectoryEntry does not bind. RefreshCache forces a bind to RootDn with the
    ''' given credentials, so a rejected password surfaces as an exception. Any exception, including
    ''' an unreachable server, is reported as False.
    ''' </summary>
    Private Shared Function CanLogOn(ByVal account As String, ByVal pass As String) As Boolean
        Try
            Using entry As New DirectoryEntry("LDAP://" & RootDn, account, pass)
                entry.RefreshCache()
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    <Test>
    Public Sub AddUserWhoCannotChangeThePassword()
        Dim answerer = AddUser("u9", Sub(d)
                                         d.chkPASSWD_CANT_CHANGE.Checked = True
                                         d.chkDONT_EXPIRE_PASSWORD.Checked = True
                                     End Sub)
        ' Last is used because the success message is the final box the add flow shows.
        Assert.That(answerer.Messages.Last(), [Is].EqualTo("「" & TestOuName & "」に[u9]を作成しました。"))
        Dim dn As String = "CN=u9," & TestOu
        Assert.That(CanLogOn(TestOuName & "u9@" & Domain, NewPassword), [Is].True)
        Dim made = Read(dn)
        ' The mask keeps three well-known userAccountControl bits: &H2 (disabled), &H200 (normal
        ' account) and &H10000 (password never expires). Expecting &H10200 means an enabled normal
        ' account whose password never expires.
        Assert.That(made.Properties("userAccountControl").Value And &H10202, [Is].EqualTo(&H10200))
        ' nTSecurityDescriptor has to be requested by name. The base-scope search returns the new
        ' object's own descriptor.
        Dim search As New DirectorySearcher(made, "(objectClass=*)", {"nTSecurityDescriptor"}, SearchScope.Base)
        ' The second argument is the offset into the byte array where the descriptor starts.
        Dim sd As New RawSecurityDescriptor(DirectCast(search.FindOne().Properties("nTSecurityDescriptor")(0), Byte()), 0)
        ' The cannot-change-password option appears in the DACL as object ACEs whose ObjectAceType
        ' is the change-password right.
        Dim changeAces = sd.DiscretionaryAcl.OfType(Of ObjectAce).Where(Function(a) a.ObjectAceType = ChangePassword).ToList()
        ' S-1-1-0 (Everyone) and S-1-5-10 (Principal Self) must each hold exactly one ACE for that
        ' right, and it must be a deny. Comparing with a one-element array checks both the count
        ' and the type.
        For Each trustee As String In {"S-1-1-0", "S-1-5-10"}
            Assert.That(changeAces.Where(Function(a) a.SecurityIdentifier.Value = trustee).Select(Function(a) a.AceType), [Is].EqualTo({AceType.AccessDeniedObject}), trustee)
        Next
        ' This gathers the other ACEs for the same two trustees. TryCast yields Nothing for
        ' non-object ACEs, which changeAces never contains, so those ACEs stay in the result.
        Dim otherAces = sd.DiscretionaryAcl.OfType(Of QualifiedAce).Where(Function(a) {"S-1-1-0", "S-1-5-10"}.Contains(a.SecurityIdentifier.Value) AndAlso Not changeAces.Contains(TryCast(a, ObjectAce))).ToList()
        ' These entries must exist and all be allows, which shows the deny entries were added
        ' without removing or turning the trustees' other entries into denies.
        Assert.That(otherAces.Select(Function(a) a.AceQualifier), [Is].Not.Empty.And.All.EqualTo(AceQualifier.AccessAllowed))
    End Sub

    <Test>
    Public Sub AddDisabledUserWhoMustChangeThePassword()
        AddUser("u8", Sub(d)
                          d.chkpwdLastSet.Checked = True
                          d.chkACCOUNTDISABLE.Checked = True
                      End Sub)
        Dim made = Read("CN=u8," & TestOu)
        ' &H202 means a disabled normal account without the never-expires bit.
        Assert.That(made.Properties("userAccountControl").Value And &H10202, [Is].EqualTo(&H202))
        ' A pwdLastSet of 0 is how the directory marks a password that must be changed at the next
        ' logon.
        Assert.That(GetInt64(made, "pwdLastSet"), [Is].EqualTo(0L))
    End Sub

    <Test>
    Public Sub PasswordMismatchIsRefused()
        ' Only the confirmation box differs from the password.
        Dim answerer = AddUser("u7", Sub(d) d.txtPassConf.Text = "Other#Pass1")
        ' A single message and no object show that the match check runs before anything is written
        ' to the directory.
        Assert.That(answerer.Messages, [Is].EqualTo({"入力されているパスワードが一致しません。"}))
        Assert.That(Exists("CN=u7," & TestOu), [Is].False)
    End Sub

    <Test>
    Public Sub PasswordRefusedByThePolicyLeavesNoUser()
        ' A three-character password passes the match check but is expected to be rejected by the
        ' domain policy when the password is set.
        Dim answerer = AddUser("u6", Sub(d)
                                         d.txtPass.Text = "abc"
                                         d.txtPassConf.Text = "abc"
                                     End Sub)
        ' Errors are reported with the failing handler's name in braces. The Exists assertion
        ' below requires that a rejected password leaves no half-created user behind.
        Assert.That(answerer.Messages.Last(), Does.StartWith("{cmdUpdate_Click}"))
        Assert.That(Exists("CN=u6," & TestOu), [Is].False)
    End Sub

    <Test>
    Public Sub MustChangeCannotBeCheckedWithNeverExpires()
        Using answerer As New MsgBoxAnswerer, dialog As New dlgAddUser
            dialog.Tag = "LDAP://" & TestOu
            ShowAndWait(dialog)
            ' The order matters: never-expires is ticked first, so ticking must-change afterwards
            ' must be undone by the dialog and explained in exactly one message.
            dialog.chkDONT_EXPIRE_PASSWORD.Checked = True
            dialog.chkpwdLastSet.Checked = True
            Assert.That(dialog.chkpwdLastSet.Checked, [Is].False)
            Assert.That(answerer.Messages.Single(), Does.StartWith("[パスワードを無期限にする]が指定されました。"))
        End Using
    End Sub

    ''' <summary>Picks the rows with the given DNs in dlgMemberList or dlgGroupList.</summary>
    Private Shared Sub Pick(ByVal picker As Form, ByVal ParamArray dns() As String)
        ' Only these two picker forms are handled; any other form makes DirectCast throw.
        Dim list As ListView = If(TypeOf picker Is dlgMemberList, DirectCast(picker, dlgMemberList).lvMember, DirectCast(picker, dlgGroupList).lvGroup)
        For Each item As ListViewItem In list.Items
            ' Sub-item 3 holds the DN. Every row is assigned, so rows not listed in dns end up
            ' deselected.
            item.Selected = dns.Contains(item.SubItems(3).Text)
        Next
        ' Find searches nested containers. Index 0 throws if the form has no cmdSelect.
        CType(picker.Controls.Find("cmdSelect", True)(0), Button).PerformClick()
    End Sub

    <Test>
    Public Sub EditGroupReplacesMembersAndMemberOf()
        Dim u1 As String = NewUser("u1"), u2 As String = NewUser("u2")
        Dim p1 As String = Create(TestOu, "CN=p1", "group", "sAMAccountName", TestOuName & "p1")
        Dim p2 As String = Create(TestOu, "CN=p2", "group", "sAMAccountName", TestOuName & "p2")
        ' The group starts with u1 as its member and, after the next line, is itself a member of
        ' p1.
        Dim g As String = Create(TestOu, "CN=g", "group", "sAMAccountName", TestOuName & "g", "member", u1)
        ' The group is added to p1 through ADSI's Add, which takes the member's ADsPath.
        Read(p1).Invoke("Add", "LDAP://" & g)
        Using answerer As New MsgBoxAnswerer, dialog As New dlgUpdGroup
            dialog.Tag = "LDAP://" & g
            ShowAndWait(dialog)
            Assert.That(dialog.lvMember.Items(0).SubItems(3).Text, [Is].EqualTo(u1))
            Assert.That(dialog.lvGroup.Items(0).SubItems(3).Text, [Is].EqualTo(p1))
            dialog.tabObj.SelectedTab = dialog.tab02
            dialog.lvMember.Items(0).Selected = True
            dialog.cmdMemberRemove.PerformClick()
            ' OnDialog is set before the click, so when the member picker opens, it selects u2 and
            ' closes. answerer.Dialogs records each picker's form name.
            answerer.OnDialog = Sub(f) Pick(f, u2)
            dialog.cmdMemberAdd.PerformClick()
            dialog.tabObj.SelectedTab = dialog.tab03
            dialog.lvGroup.Items(0).Selected = True
            dialog.cmdGroupRemove.PerformClick()
            answerer.OnDialog = Sub(f) Pick(f, p2)
            dialog.cmdGroupAdd.PerformClick()
            dialog.txtdescription.Text = "edited"
            dialog.cmdUpdate.PerformClick()
            ' Removes and adds are only held in the dialog until cmdUpdate. Exactly one
            ' confirmation and one success message appear, none for the list edits.
            Assert.That(answerer.Messages, [Is].EqualTo({"更新してもよろしいですか？", "「g」を更新しました。"}))
            Assert.That(answerer.Dialogs, [Is].EqualTo({"dlgMemberList", "dlgGroupList"}))
        End Using
        Dim edited = Read(g)
        ' Value equal to u2 alone shows both that u1 was removed and that u2 was added.
        Assert.That(edited.Properties("member").Value, [Is].EqualTo(u2))
        ' memberOf is the back-link, so it reflects both the add to p2 and the removal from p1.
        Assert.That(edited.Properties("memberOf").Value, [Is].EqualTo(p2))
        Assert.That(edited.Properties("description").Value, [Is].EqualTo("edited"))
    End Sub

    <Test>
    Public Sub EditUserWritesFieldsExpiryHomeFolderAndGroups()
        Dim u As String = NewUser("u")
        Dim p As String = Create(TestOu, "CN=p", "group", "sAMAccountName", TestOuName & "p")
        Using answerer As New MsgBoxAnswerer, dialog As New dlgUpdUser
            dialog.Tag = "LDAP://" & u
            ShowAndWait(dialog)
            ' A freshly created user opens with no expiry selected.
            Assert.That(dialog.rdoNone.Checked, [Is].True)
            dialog.txtcompany.Text = "ACME"
            dialog.rdoLimit.Checked = True
            dialog.dtpLimit.Value = #3/31/2027#
            ' The network-drive option uses cmbhomeDrive with txthomeDirectory2. The local option,
            ' used further down, uses txthomeDirectory1.
            dialog.rdoNetDrive.Checked = True
            dialog.cmbhomeDrive.Text = "H:"
            dialog.txthomeDirectory2.Text = "\\srv\home\u"
            answerer.OnDialog = Sub(f) Pick(f, p)
            dialog.tabObj.SelectedTab = dialog.tab03
            dialog.cmdGroupAdd.PerformClick()
            dialog.cmdUpdate.PerformClick()
            Assert.That(answerer.Messages, [Is].EqualTo({"更新してもよろしいですか？", "「u」を更新しました。"}))
            Assert.That(dialog.rdoLimit.Checked, [Is].True)
            ' After saving, the dialog still shows the day that was picked, not the stored
            ' boundary.
            Assert.That(dialog.dtpLimit.Value.Date, [Is].EqualTo(#3/31/2027#))

            Dim edited = Read(u)
            Assert.That(edited.Properties("company").Value, [Is].EqualTo("ACME"))
            Assert.That(edited.Properties("homeDrive").Value, [Is].EqualTo("H:"))
            Assert.That(edited.Properties("homeDirectory").Value, [Is].EqualTo("\\srv\home\u"))
            Assert.That(edited.Properties("memberOf").Value, [Is].EqualTo(p))
            ' accountExpires holds the FILETIME of local midnight at the start of the day after
            ' the picked one. Picking a day therefore stores the following day's start, while the
            ' dialog still displays the picked day.
            Assert.That(GetInt64(edited, "accountExpires"), [Is].EqualTo(#4/1/2027#.ToFileTime()))

            ' The second save resets the expiry and switches to a local folder with an empty path.
            dialog.rdoNone.Checked = True
            dialog.rdoLocalDrive.Checked = True
            dialog.txthomeDirectory1.Text = ""
            dialog.cmdUpdate.PerformClick()
            Assert.That(dialog.rdoNone.Checked, [Is].True)
            ' Choosing no expiry writes 0.
            Assert.That(GetInt64(Read(u), "accountExpires"), [Is].EqualTo(0L))
            ' A count of 0 means homeDrive was removed, not set to an empty string.
            Assert.That(Read(u).Properties("homeDrive").Count, [Is].EqualTo(0))
        End Using
    End Sub

    <Test>
    Public Sub NoExpiryIsReadAndWrittenOutsideJapanStandardTime()
        Dim u As String = NewUser("u")
        Dim expiry = Read(u)
        ' 0 is one of the values the directory treats as never expiring.
        expiry.Properties("accountExpires").Value = "0"
        expiry.CommitChanges()
        ' TZ is switched to UTC, and the cached zone data is cleared so the local-time conversions
        ' in the dialog pick up the change on runtimes that read TZ.
        Dim zone As String = Environment.GetEnvironmentVariable("TZ")
        Environment.SetEnvironmentVariable("TZ", "UTC")
        TimeZoneInfo.ClearCachedData()
        ' Finally restores the original TZ even when an assertion fails. If TZ was unset, setting
        ' it to Nothing removes it again.
        Try
            Using answerer As New MsgBoxAnswerer, dialog As New dlgUpdUser
                dialog.Tag = "LDAP://" & u
                ShowAndWait(dialog)
                ' An accountExpires of 0 must be shown as no expiry whatever the zone.
                Assert.That(dialog.rdoNone.Checked, [Is].True)
                dialog.txtcompany.Text = "ACME"
                dialog.cmdUpdate.PerformClick()
                Assert.That(answerer.Messages, [Is].EqualTo({"更新してもよろしいですか？", "「u」を更新しました。"}))
            End Using
            ' Saving an unrelated field must leave 0 in place rather than turning it into a
            ' zone-shifted date.
            Assert.That(GetInt64(Read(u), "accountExpires"), [Is].EqualTo(0L))
        Finally
            Environment.SetEnvironmentVariable("TZ", zone)
            TimeZoneInfo.ClearCachedData()
        End Try
    End Sub

    <Test>
    Public Sub DisableAndEnableAccount()
        Dim u As String = NewUser("u")
        ' The lambda re-reads the entry on each call, so it sees the flags written by each step.
        Dim control As Func(Of Integer) = Function() Read(u).Properties("userAccountControl").Value
        ' The password is set first so that enabling the account is not refused by the password
        ' policy.
        Read(u).Invoke("setPassword", NewPassword)
        Using answerer As New MsgBoxAnswerer, main As New frmMain
            ' The private routine is called through reflection with an ADsPath, a flag and a
            ' display name. False leads to enabling and True to disabling, as the assertions show.
            Dim subAccountDisabled = GetType(frmMain).GetMethod("subAccountDisabled", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            subAccountDisabled.Invoke(main, {"LDAP://" & u, False, "u"})
            Assert.That(control() And 2, [Is].EqualTo(0))
            subAccountDisabled.Invoke(main, {"LDAP://" & u, True, "u"})
            Assert.That(control() And 2, [Is].EqualTo(2))
            ' For an OU path the routine refuses with a message and asks for no confirmation.
            subAccountDisabled.Invoke(main, {"LDAP://" & TestOu, True, TestOuName})
            Assert.That(answerer.Messages, [Is].EqualTo({"有効にしてもよろしいですか？", "[u]を有効にしました。", "無効にしてもよろしいですか？", "[u]を無効にしました。", "選択されたオブジェクトは変更できません。"}))
        End Using
    End Sub

    <Test>
    Public Sub ResetPasswordAndThePropertyListShowsPwdLastSetAsADate()
        Dim u As String = NewUser("u")
        Dim control = Read(u)
        ' The new flag value stays in this entry's cache while the password is set through a
        ' separate entry. It is committed only afterwards, so the account is enabled once it
        ' already has a password.
        control.Properties("userAccountControl").Value = &H200
        Read(u).Invoke("setPassword", "First#Pass1")
        control.CommitChanges()
        Using answerer As New MsgBoxAnswerer, dialog As New dlgPass
            dialog.Tag = "LDAP://" & u
            ShowAndWait(dialog)
            dialog.txtPass.Text = NewPassword
            ' The first click, with a mismatched confirmation, only shows the mismatch message.
            ' The second click goes through the confirmation and the reset.
            dialog.txtPassConf.Text = "Other#Pass1"
            dialog.cmdUpdate.PerformClick()
            dialog.txtPassConf.Text = NewPassword
            dialog.cmdUpdate.PerformClick()
            Assert.That(answerer.Messages, [Is].EqualTo({"パスワードの入力と確認入力は一致しなければなりません。再度入力してください。", "パスワードを変更します。よろしいですか？", "[u]のパスワードをリセットしました。"}))
        End Using
        ' The bind uses the bare sAMAccountName this time.
        Assert.That(CanLogOn(TestOuName & "u", NewPassword), [Is].True)

        Dim list As New ListView
        ' Each row has the attribute name in sub-item 1 and the displayed value in sub-item 2.
        AddPathAndProperties2(Read(u), list)
        Dim shown As String = list.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "pwdLastSet").SubItems(2).Text
        ' pwdLastSet is shown as CStr of the local DateTime converted from the FILETIME, rather
        ' than as the raw integer.
        Assert.That(shown, [Is].EqualTo(CStr(DateTime.FromFileTime(GetInt64(Read(u), "pwdLastSet")))))
        ' The reset has only just happened, so the shown time must lie within ten minutes of Now.
        Assert.That(CDate(shown), [Is].EqualTo(Now).Within(10).Minutes)
    End Sub

    <Test>
    Public Sub UnlockWithoutAKeyShowsTheLicenceMessageAndChangesNothing()
        Dim u As String = NewUser("u")
        ' uSNChanged moves on any write to the object, so an unchanged string proves nothing was
        ' written.
        Dim before As Object = Read(u).Properties("uSNChanged").Value.ToString()
        Using answerer As New MsgBoxAnswerer, main As frmMain = ConnectedMain()
            main.tvObj.SelectedNode = NodeNamed(main.tvObj.Nodes(0).Nodes, TestOuName)
            main.lvObj.Items(0).Selected = True
            ' The context menu is opened on the list before the menu item is clicked, as a user
            ' would do.
            OpenMenuOn(main, main.lvObj)
            main.tsmAccountUnlock.PerformClick()
            Assert.That(answerer.Messages.Single(), Does.StartWith("この機能は使用できません。"))
        End Using
        Assert.That(Read(u).Properties("uSNChanged").Value.ToString(), [Is].EqualTo(before))
    End Sub

    ''' <summary>
    ''' These are well-known groupType values: 2 is a global distribution group. The &amp;H80000000
    ''' security bit combined with 4 gives domain local, and combined with 8 gives universal.
    ''' </summary>
    <TestCase(2, "グローバル", "配布")>
    <TestCase(&H80000004, "ドメイン　ローカル", "セキュリティ")>
    <TestCase(&H80000008, "ユニバーサル", "セキュリティ")>
    Public Sub GroupTypeFlagsAreShownAsScopeAndType(ByVal groupType As Integer, ByVal scope As String, ByVal kind As String)
        ' CStr writes the signed decimal form. In VB these hex literals are negative Integers.
        Dim g As String = Create(TestOu, "CN=g", "group", "sAMAccountName", TestOuName & "g", "groupType", CStr(groupType))
        Using answerer As New MsgBoxAnswerer, dialog As New dlgUpdGroup
            dialog.Tag = "LDAP://" & g
            ShowAndWait(dialog)
            Assert.That(dialog.lblRange.Text, [Is].EqualTo(scope))
            Assert.That(dialog.lblType.Text, [Is].EqualTo(kind))
        End Using
    End Sub
End Class
