Imports ADTOOL_PRO

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class StartTests

    Private ReadOnly iniPath As String = IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location) & "\data.ini"

    <Test>
    Public Sub J1_LoadReadsTheValuesPutIniWrote()
        PutIni("DATA", "DOMAIN", "localdomain.com", iniPath)
        PutIni("DATA", "ACCOUNT", "administrator@localdomain.com", iniPath)
        PutIni("DATA", "PASSWORD", "secret", iniPath)

        Using main As New frmMain
            main.Show()
            Assert.That(main.txtDomain.Text, [Is].EqualTo("localdomain.com"))
            Assert.That(main.txtAccount.Text, [Is].EqualTo("administrator@localdomain.com"))
            Assert.That(main.txtPassword.Text, [Is].EqualTo("secret"))
            Assert.That(main.Text, Does.StartWith("ActiveDirectory管理 "))
        End Using
    End Sub

    <TestCase("txtDomain", "ドメイン名を入力してください。")>
    <TestCase("txtAccount", "アカウントを入力してください。")>
    <TestCase("txtPassword", "パスワードを入力してください。")>
    Public Sub J2_EmptyFieldGivesItsMessage(ByVal field As String, ByVal message As String)
        Using main As New frmMain, answerer As New MsgBoxAnswerer
            main.Show()
            main.txtDomain.Text = "localdomain.com"
            main.txtAccount.Text = "administrator@localdomain.com"
            main.txtPassword.Text = "secret"
            CType(main.Controls.Find(field, False)(0), TextBox).Text = ""
            main.cmdConect.PerformClick()
            Assert.That(answerer.Messages, [Is].EqualTo({message}))
            Assert.That(main.txtDomain.Enabled, [Is].True)
        End Using
    End Sub
End Class
