Imports ADTOOL_PRO

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class VersionTests

    <Test>
    Public Sub WrongKeyIsStoredAndStillRefused()
        ' data.ini is looked for in the folder of the program's assembly.
        Dim iniPath As String = IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location) & "\data.ini"
        ' The answerer closes the refusal message box so that clicking cmdUpdate returns.
        Using answerer As New MsgBoxAnswerer, dialog As New dlgVersion
            ShowAndWait(dialog)
            Assert.That(dialog.lblVersion.Text, [Is].EqualTo("ActiveDirectory管理 " & GetType(frmMain).Assembly.GetName().Version.ToString()))
            dialog.txtUser_id.Text = "user01"
            dialog.txtKey.Text = "bm90IGEga2V5"
            dialog.cmdUpdate.PerformClick()
            ' Single also fails when more than one message box appeared.
            Assert.That(answerer.Messages.Single(), Does.StartWith("この機能は使用できません。"))
        End Using
        Assert.That(GetIni("DATA", "USER_ID", "", iniPath), [Is].EqualTo("user01"))
        Assert.That(GetIni("DATA", "KEY", "", iniPath), [Is].EqualTo("bm90IGEga2V5"))
        Assert.That(pub_fncCheckLicense(False), [Is].False)
        ' Clears the stored user id in the file and in the module value, so later tests do not
        ' start with user01 in place.
        PutIni("DATA", "USER_ID", "", iniPath)
        pub_strUser_id = ""
    End Sub
End Class
