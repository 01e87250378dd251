' Resets a directory user's password: it opens the entry at the path held in the form's Tag using
' the shared account credentials, sets the new password, and logs and shows the result. On failure
' the dialog stays open and the error is reported and logged.
Option Explicit On

Imports System.DirectoryServices

Public Class dlgPass
    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        ' Marks the dialog as cancelled for the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        ' A mismatch returns before any directory access so the user can retype.
        If Not txtPass.Text = txtPassConf.Text Then
            MsgBox("パスワードの入力と確認入力は一致しなければなりません。再度入力してください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' With DefaultButton2, No is the default, so pressing Enter does not reset.
        If MsgBox("パスワードを変更します。よろしいですか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            '処理開始
            Dim ent_user As DirectoryEntry
            Try
                ent_user = New DirectoryEntry(Me.Tag.ToString, pub_strAccount, pub_strPassword)
                ent_user.RefreshCache()
                ent_user.Invoke("setPassword", New Object() {txtPass.Text})
                If chkpwdLastSet.Checked Then
                    ' Writing 0 to pwdLastSet expires the password, which forces a change at next
                    ' logon.
                    ent_user.Properties.Item("pwdLastSet").Value = 0
                End If
                ent_user.CommitChanges()
                'ログ書き込み
                Dim strLog As String = "[" & ent_user.Properties.Item("Name").Value.ToString() & "]のパスワードをリセットしました。"
                pub_fncLogOutPut(strLog, "", False)
                MsgBox(strLog, MsgBoxStyle.Information)

                ent_user.Dispose()
                Me.Close()

            Catch ex As Exception
                ' The handler name tags the message and log entry to show where the error arose.
                Dim mth As String = "cmdUpdate_Click"
                MsgBox("{" & mth & "}" & ex.Message, MsgBoxStyle.Critical)
                pub_fncLogOutPut(ex.Message, "{" & mth & "}", True)
            End Try
        End If
    End Sub

End Class
