Imports ADTOOL_PRO

<TestFixture>
Public Class DirectoryJobTests
    Inherits DirectoryTest

    ''' <summary>
    ''' This is the folder of the application assembly, where the tests look for data.ini and
    ''' ErrLog.csv.
    ''' </summary>
    Private ReadOnly exeDir As String = IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location)

    <Test>
    Public Sub ConnectListsTheRootAndLocksTheFields()
        Using answerer As New MsgBoxAnswerer, main As frmMain = ConnectedMain()
            Assert.That(answerer.Messages, [Is].Empty)
            Dim root As TreeNode = main.tvObj.Nodes(0)
            Assert.That(root.Tag, [Is].EqualTo(RootDn))
            Assert.That(root.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text), Has.Member("Users").And.Member(TestOuName))
            ' List rows hold the class in sub-item 1, the name in sub-item 2 and the DN in
            ' sub-item 3.
            Dim users As ListViewItem = main.lvObj.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(2).Text = "Users")
            Assert.That(users.SubItems(1).Text, [Is].EqualTo("container"))
            Assert.That(users.SubItems(3).Text, [Is].EqualTo("CN=Users," & RootDn))
            ' Or across the Booleans is False only if all four connection controls are disabled.
            Assert.That(main.txtDomain.Enabled Or main.txtAccount.Enabled Or main.txtPassword.Enabled Or main.cmdConect.Enabled, [Is].False)
            ' The saved password must be present, but it must not contain the plain password.
            Assert.That(GetIni("DATA", "PASSWORD", "", exeDir & "\data.ini"), [Is].Not.Empty.And.Not.Contain(Password))
        End Using
    End Sub

    <Test>
    Public Sub BadPasswordIsShownAndLoggedAsAnError()
        ' Any old log is deleted so that ReadAllText sees only this run's entries.
        Dim errLog As String = exeDir & "/ErrLog.csv"
        If IO.File.Exists(errLog) Then IO.File.Delete(errLog)
        Using answerer As New MsgBoxAnswerer, main As frmMain = ConnectedMain("wrong")
            ' Errors are prefixed with the name of the failing routine in braces.
            Assert.That(answerer.Messages.Single(), Does.StartWith("{pub_fncAdSerch}").And.Contains("Invalid Credentials"))
            Assert.That(main.cmdConect.Enabled, [Is].True)
            ' Substring(16) drops the 16-character "{pub_fncAdSerch}" prefix. The log line is
            ' tab-separated: the tag, the message text, then the routine.
            Assert.That(IO.File.ReadAllText(errLog), Does.Contain("ErrLog" & vbTab & answerer.Messages(0).Substring(16) & vbTab & "{pub_fncAdSerch}"))
        End Using
    End Sub

    <Test>
    Public Sub SelectingANodeListsItsChildren()
        Create(TestOu, "CN=g1", "group", "sAMAccountName", TestOuName & "g1")
        Using answerer As New MsgBoxAnswerer, main As frmMain = ConnectedMain()
            Dim node As TreeNode = NodeNamed(main.tvObj.Nodes(0).Nodes, TestOuName)
            main.tvObj.SelectedNode = node
            ' Exactly one row appears, because g1 is the only object created under TestOu.
            Assert.That(main.lvObj.Items.Count, [Is].EqualTo(1))
            ' Sub-item 0 is the row number, which starts at 1.
            Assert.That(main.lvObj.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text),
                        [Is].EqualTo({"1", "group", "g1", "CN=g1," & TestOu}))
            Assert.That(node.Nodes(0).Tag, [Is].EqualTo("CN=g1," & TestOu))
            ' TextBox1 shows the ADsPath of the selected node.
            Assert.That(main.TextBox1.Text, [Is].EqualTo("LDAP://" & TestOu))
        End Using
    End Sub

    <Test>
    Public Sub DoubleClickOpensTheDialogOfTheClass()
        Create(TestOu, "OU=o1", "organizationalUnit")
        Create(TestOu, "CN=g1", "group", "sAMAccountName", TestOuName & "g1")
        Create(TestOu, "CN=u1", "user", "sAMAccountName", TestOuName & "u1")
        Using answerer As New MsgBoxAnswerer, main As frmMain = ConnectedMain()
            main.tvObj.SelectedNode = NodeNamed(main.tvObj.Nodes(0).Nodes, TestOuName)
            For Each name As String In {"g1", "o1", "u1"}
                main.lvObj.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(2).Text = name).Selected = True
                ' The private handler is invoked by name with synthetic double-click arguments.
                ' Which dialog opens depends on the selected row.
                CallHandler(main, "lvObj_MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0))
                ' The row is deselected so that the next pass has only its own row selected.
                main.lvObj.SelectedItems(0).Selected = False
            Next
            main.tvObj.SelectedNode = main.tvObj.Nodes(0)
            For Each name As String In {"Users", "System"}
                main.lvObj.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(2).Text = name).Selected = True
                CallHandler(main, "lvObj_MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0))
                main.lvObj.SelectedItems(0).Selected = False
            Next
            ' The group, the OU and the user open their editors, while the Users and System
            ' containers both open dlgDetail.
            Assert.That(answerer.Dialogs, [Is].EqualTo({"dlgUpdGroup", "dlgUpdOu", "dlgUpdUser", "dlgDetail", "dlgDetail"}))
            Assert.That(answerer.Messages, [Is].Empty)
        End Using
    End Sub

    <Test>
    Public Sub DetailOfAnObjectThatIsGoneShowsTheError()
        Using answerer As New MsgBoxAnswerer, dialog As New dlgDetail
            ' The object does not exist, so loading fails inside the Shown handler.
            dialog.Tag = "LDAP://CN=gone," & TestOu
            ShowAndWait(dialog)
            Assert.That(answerer.Messages.Single(), Does.StartWith("{dlgDetail_Shown}"))
        End Using
    End Sub

    <TestCase(True, "ALL")>
    <TestCase(False, "group")>
    Public Sub ExportWritesALineForEachObjectOfTheChosenClasses(ByVal all As Boolean, ByVal wanted As String)
        ' The tree is set up so that g2 sits one level down, g1 has a description and u1 is a
        ' member of g1.
        Dim subOu As String = Create(TestOu, "OU=sub", "organizationalUnit", "description", "below")
        Create(subOu, "CN=g2", "group", "sAMAccountName", TestOuName & "g2")
        Dim group As String = Create(TestOu, "CN=g1", "group", "sAMAccountName", TestOuName & "g1", "description", "first")
        Create(TestOu, "CN=u1", "user", "sAMAccountName", TestOuName & "u1")
        Read(group).Invoke("Add", "LDAP://CN=u1," & TestOu)
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), TestOuName & ".csv")
        Using answerer As New MsgBoxAnswerer, main As frmMain = ConnectedMain(), export As New dlgOutPut
            ' The save-file dialog that the export opens is answered by typing the temp path.
            answerer.OnDialog = Sub(f) ChooseFile(f, file)
            export.Tag = TestOu
            ' The node supplies the name used in the final message.
            export.objSelNode = New TreeNode(TestOuName)
            ShowAndWait(export)
            If Not all Then
                ' In the group-only case, all classes is unticked, then OUs and users, which
                ' leaves groups.
                export.chkAll.Checked = False
                export.chkOu.Checked = False
                export.chkUser.Checked = False
            End If
            ' Including sub-OUs is what brings g2 into the output.
            export.chkSub.Checked = True
            export.cmdUpdate.PerformClick()
            Dim lines As String() = IO.File.ReadAllLines(file, Text.Encoding.Default)
            If all Then
                ' A group's line has the class, name and DN, then its members as class:name, an
                ' empty field, then the description.
                Assert.That(lines, Has.Some.EndsWith(vbTab & "group" & vbTab & "g1" & vbTab & group & vbTab & "user:u1" & vbTab & vbTab & "first"))
                ' Objects found below a sub-OU are preceded by a heading line naming that OU.
                Assert.That(lines, Has.Member(vbTab & "「sub」以下に存在するオブジェクト。"))
                Assert.That(lines.Where(Function(l) l.Contains(vbTab & "organizationalUnit" & vbTab & "sub" & vbTab)).Count, [Is].EqualTo(1))
                ' u1's line ends with its group as class:name followed by an empty final field.
                Assert.That(lines.Where(Function(l) l.Contains(vbTab & "user" & vbTab & "u1" & vbTab)).Single(), Does.EndWith(vbTab & "group:g1" & vbTab))
            Else
                Assert.That(lines.Where(Function(l) l.Contains(vbTab & "user" & vbTab) OrElse l.Contains(vbTab & "organizationalUnit" & vbTab)), [Is].Empty)
            End If
            ' Numbering restarts at 1 under the sub-OU heading, and g2 appears exactly once in
            ' both cases.
            Assert.That(lines.Where(Function(l) l.StartsWith(vbTab & "1" & vbTab & "group" & vbTab & "g2" & vbTab)).Count, [Is].EqualTo(1))
            Assert.That(answerer.Messages.Last(), [Is].EqualTo("「" & TestOuName & "」以下のオブジェクトを一覧出力しました。"))
        End Using
        IO.File.Delete(file)
    End Sub

    <Test>
    Public Sub ExportOfAnObjectThatIsGoneShowsOnlyTheError()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), TestOuName & ".csv")
        Using answerer As New MsgBoxAnswerer, export As New dlgOutPut
            answerer.OnDialog = Sub(f) ChooseFile(f, file)
            ' The OU does not exist, so the search fails and only the error is shown, with no
            ' success message.
            export.Tag = "OU=gone," & TestOu
            export.objSelNode = New TreeNode("gone")
            ShowAndWait(export)
            export.cmdUpdate.PerformClick()
            Assert.That(answerer.Messages.Single(), Does.StartWith("{pub_fncAdSerch}"))
        End Using
        IO.File.Delete(file)
    End Sub

    ''' <summary>Types the file name into the save dialog and presses its save button.</summary>
    Private Shared Sub ChooseFile(ByVal dialog As Form, ByVal file As String)
        ' The save dialog's controls are nested, so a breadth-first walk collects every
        ' descendant.
        Dim controls As New List(Of Control)
        Dim pending As New Queue(Of Control)({dialog})
        While pending.Count > 0
            Dim c As Control = pending.Dequeue()
            controls.Add(c)
            For Each child As Control In c.Controls
                pending.Enqueue(child)
            Next
        End While
        ' The file-name box is taken as the first control whose exact type is ComboBox with the
        ' DropDown style. First throws if there is none.
        controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
        ' The dialog's AcceptButton is its save button.
        DirectCast(dialog.AcceptButton, Button).PerformClick()
    End Sub

    <Test>
    Public Sub AddOuCreatesItWithItsAttributes()
        Using answerer As New MsgBoxAnswerer, dialog As New dlgAddOu
            dialog.Tag = "LDAP://" & TestOu
            ShowAndWait(dialog)
            dialog.txtname.Text = "new"
            dialog.txtl.Text = "Tokyo"
            dialog.txtdescription.Text = "made"
            dialog.cmdUpdate.PerformClick()
            Assert.That(answerer.Messages.Last(), [Is].EqualTo("「" & TestOuName & "」に[new]を作成しました。"))
        End Using
        Dim made = Read("OU=new," & TestOu)
        Assert.That(made.SchemaClassName, [Is].EqualTo("organizationalUnit"))
        Assert.That(made.Properties("l").Value, [Is].EqualTo("Tokyo"))
        Assert.That(made.Properties("description").Value, [Is].EqualTo("made"))
        ' Boxes left empty are not written, so street stays absent.
        Assert.That(made.Properties("street").Count, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub AddOuIsRefusedUnderAContainerOrAnObjectThatIsGone()
        ' The OU is created before connecting so that it appears in the tree, then deleted while
        ' its node remains.
        Dim gone As String = Create(TestOu, "OU=gone", "organizationalUnit")
        Using answerer As New MsgBoxAnswerer, main As frmMain = ConnectedMain()
            ' Computers is a container rather than an OU, so creating an OU there is refused
            ' before any dialog opens.
            main.tvObj.SelectedNode = NodeNamed(main.tvObj.Nodes(0).Nodes, "Computers")
            OpenMenuOn(main, main.tvObj)
            main.tsmAddOu.PerformClick()
            Assert.That(answerer.Messages, [Is].EqualTo({"このオブジェクトにはOUは作成できません。"}))
            main.tvObj.SelectedNode = NodeNamed(main.tvObj.Nodes(0).Nodes, TestOuName)
            main.tvObj.SelectedNode = NodeNamed(main.tvObj.SelectedNode.Nodes, "gone")
            Read(gone).DeleteTree()
            OpenMenuOn(main, main.tvObj)
            main.tsmAddOu.PerformClick()
            ' The second message is the class lookup failing for the deleted object. That failure
            ' still ends in the same refusal.
            Assert.That(answerer.Messages(1), Does.StartWith("{fncGetClassName}"))
            Assert.That(answerer.Messages.Last(), [Is].EqualTo("このオブジェクトにはOUは作成できません。"))
            Assert.That(answerer.Dialogs, [Is].Empty)
        End Using
    End Sub

    <Test>
    Public Sub AddGroupWritesTheGroupTypeAndRefusesSecurityUniversal()
        Using answerer As New MsgBoxAnswerer, dialog As New dlgAddGroup
            dialog.Tag = "LDAP://" & TestOu
            ShowAndWait(dialog)
            dialog.txtname.Text = "gg"
            dialog.txtsAMAccountName.Text = TestOuName & "gg"
            ' A universal scope with the default type is rejected with a scope message, and
            ' nothing is created.
            dialog.rdbUniversal.Checked = True
            dialog.cmdUpdate.PerformClick()
            Assert.That(answerer.Messages, [Is].EqualTo({"グループの範囲の設定が不正です。変更してください。"}))
            Assert.That(Exists("CN=gg," & TestOu), [Is].False)

            dialog.rdbGlocal.Checked = True
            dialog.cmdUpdate.PerformClick()
            Assert.That(answerer.Messages.Last(), [Is].EqualTo("「" & TestOuName & "」に[gg]を作成しました。"))
        End Using
        Dim made = Read("CN=gg," & TestOu)
        ' -2147483646 equals &H80000002, the security bit plus the global scope.
        Assert.That(made.Properties("groupType").Value, [Is].EqualTo(-2147483646))
        Assert.That(made.Properties("sAMAccountName").Value, [Is].EqualTo(TestOuName & "gg"))
    End Sub

    <Test>
    Public Sub EditOuWritesValuesAndClearsEmptyBoxes()
        Dim ou As String = Create(TestOu, "OU=e1", "organizationalUnit", "description", "old", "st", "Kanagawa")
        Using answerer As New MsgBoxAnswerer, dialog As New dlgUpdOu
            dialog.Tag = "LDAP://" & ou
            ShowAndWait(dialog)
            Assert.That(dialog.txtdescription.Text, [Is].EqualTo("old"))
            ' Emptying a box removes the attribute, while st, which was left untouched, keeps its
            ' value.
            dialog.txtdescription.Text = ""
            dialog.txtpostalCode.Text = "100-0001"
            dialog.cmdUpdate.PerformClick()
            Assert.That(answerer.Messages, [Is].EqualTo({"更新してもよろしいですか？", "「e1」を更新しました。"}))
        End Using
        Dim edited = Read(ou)
        Assert.That(edited.Properties("description").Count, [Is].EqualTo(0))
        Assert.That(edited.Properties("postalCode").Value, [Is].EqualTo("100-0001"))
        Assert.That(edited.Properties("st").Value, [Is].EqualTo("Kanagawa"))
    End Sub

    <Test>
    Public Sub MoveThroughTheOuTree()
        Dim target As String = Create(TestOu, "OU=to", "organizationalUnit")
        Dim moving As String = Create(TestOu, "OU=mv", "organizationalUnit")
        Create(moving, "CN=inside", "group", "sAMAccountName", TestOuName & "in")
        Using answerer As New MsgBoxAnswerer, dialog As New dlgOuTree
            dialog.Tag = "LDAP://" & moving
            ShowAndWait(dialog)
            dialog.tvObj.SelectedNode = NodeNamed(dialog.tvObj.Nodes(0).Nodes, TestOuName)
            ' Only "to" is listed under TestOu, so the OU being moved is not offered as a target.
            Assert.That(dialog.tvObj.SelectedNode.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text), [Is].EqualTo({"to"}))
            dialog.tvObj.SelectedNode = NodeNamed(dialog.tvObj.SelectedNode.Nodes, "to")
            dialog.cmdUpdate.PerformClick()
            Assert.That(answerer.Messages, [Is].EqualTo({"「to」へ移動します。よろしいですか？", "[mv]を「to」へ移動しました。"}))
        End Using
        Assert.That(Exists(moving), [Is].False)
        ' The OU moves together with its contents.
        Assert.That(Exists("CN=inside,OU=mv," & target), [Is].True)
    End Sub

    <Test>
    Public Sub DeleteWithoutAKeyShowsTheLicenceMessageAndDeletesNothing()
        Using answerer As New MsgBoxAnswerer, main As frmMain = ConnectedMain()
            main.tvObj.SelectedNode = NodeNamed(main.tvObj.Nodes(0).Nodes, TestOuName)
            OpenMenuOn(main, main.tvObj)
            ' Deleting needs a licence key. Without one, only a message appears and the OU
            ' survives.
            main.tsmDelete.PerformClick()
            Assert.That(answerer.Messages.Single(), Does.StartWith("この機能は使用できません。"))
        End Using
        Assert.That(Exists(TestOu), [Is].True)
    End Sub

    ''' <summary>
    ''' The cases are: Users can be updated but not changed, anything under System can be neither,
    ''' and an ordinary OU or an object inside Users can be both.
    ''' </summary>
    <TestCase("CN=Users,DC=localdomain,DC=com", False, True)>
    <TestCase("CN=Policies,CN=System,DC=localdomain,DC=com", False, False)>
    <TestCase("OU=Sales,DC=localdomain,DC=com", True, True)>
    <TestCase("CN=Guest,CN=Users,DC=localdomain,DC=com", True, True)>
    Public Sub ProtectedObjectsCannotBeChangedOrUpdated(ByVal path As String, ByVal change As Boolean, ByVal update As Boolean)
        Using main As New frmMain
            ' The first two entries are ByRef outputs. Reflection's Invoke writes them back into
            ' this array, which is why the test reads args(0) and args(1) afterwards.
            Dim args As Object() = {Nothing, Nothing, path}
            main.GetType().GetMethod("subUpDateCheck", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, args)
            Assert.That(args(0), [Is].EqualTo(change))
            Assert.That(args(1), [Is].EqualTo(update))
        End Using
    End Sub
End Class
