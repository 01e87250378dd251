Imports ADTOOL_PRO

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class StartTests


    <Test>
    Public Sub LoadReadsTheValuesConnectWrote()
        ' ConnectedMain fills in the domain, account and password and clicks the connect button;
        ' disposing that form right away means the new frmMain below can only show these values by
        ' loading what connecting stored.
        ConnectedMain().Dispose()

        Using main As New frmMain
            main.Show()
            Assert.That(main.txtDomain.Text, [Is].EqualTo(Domain))
            Assert.That(main.txtAccount.Text, [Is].EqualTo(Account))
            Assert.That(main.txtPassword.Text, [Is].EqualTo(Password))
            Assert.That(main.Text, Does.StartWith("ActiveDirectory管理 "))
        End Using
    End Sub

    <TestCase("txtDomain", "ドメイン名を入力してください。")>
    <TestCase("txtAccount", "アカウントを入力してください。")>
    <TestCase("txtPassword", "パスワードを入力してください。")>
    Public Sub EmptyFieldGivesItsMessage(ByVal field As String, ByVal message As String)
        ' PerformClick blocks while a message box is open, and the answerer's timer keeps ticking
        ' under it, so it records and closes the box before the click returns.
        Using main As New frmMain, answerer As New MsgBoxAnswerer
            main.Show()
            main.txtDomain.Text = "localdomain.com"
            main.txtAccount.Text = "administrator@localdomain.com"
            main.txtPassword.Text = "secret"
            ' Find searches only the form's own controls, not nested ones, and indexing the result
            ' fails when no control has that name.
            CType(main.Controls.Find(field, False)(0), TextBox).Text = ""
            main.cmdConect.PerformClick()
            ' Exactly one message box with this text must have appeared; none or a second one
            ' fails.
            Assert.That(answerer.Messages, [Is].EqualTo({message}))
            Assert.That(main.txtDomain.Enabled, [Is].True)
        End Using
    End Sub
End Class
