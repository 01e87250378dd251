''' <summary>
''' Dialog that, once shown, puts "ActiveDirectory管理" and the application version into lblVersion
''' and fills the two text boxes from pub_strUser_id and pub_strKey; the update button passes both
''' box values to PutIni under section DATA for data.ini beside the executable, copies them back
''' into those two variables, then calls pub_fncCheckLicense(True), and the end button closes the
''' dialog with Cancel.
''' </summary>
Public Class dlgVersion

    Private Sub dlgVersion_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        lblVersion.Text = "ActiveDirectory管理 " & My.Application.Info.Version.ToString
        txtUser_id.Text = pub_strUser_id
        txtKey.Text = pub_strKey
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim strPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\data.ini"

        PutIni("DATA", "USER_ID", txtUser_id.Text, strPath)
        PutIni("DATA", "KEY", txtKey.Text, strPath)
        pub_strUser_id = txtUser_id.Text
        pub_strKey = txtKey.Text

        Call pub_fncCheckLicense(True)
    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
