Public Class dlgAddOu

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim dirEntParent As System.DirectoryServices.DirectoryEntry     '格納先
        Dim dirEntOu As System.DirectoryServices.DirectoryEntry         '作成オブジェクト
        Dim strResult As String

        '必須入力チェック
        If txtname.Text = "" Then
            MsgBox("名前は必須です。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        '登録確認
        If MsgBox("登録してもよろしいですか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim strAdsPath As String = Me.Tag.ToString

        '登録先OUオブジェクトを取得
        Try
            dirEntParent = New System.DirectoryServices.DirectoryEntry(strAdsPath, mdlMain.pub_strAccount, mdlMain.pub_strPassword)
            ' DirectoryEntry binds lazily, so RefreshCache forces the bind here. A bad path or bad
            ' credentials then fail in this first Try, before any child is built.
            dirEntParent.RefreshCache()
        Catch ex As Exception
            Dim strProcName As String = "cmdUpdate_Click"
            '例外が発生した時の処理
            MsgBox("{" & strProcName & "}" & ex.Message, MsgBoxStyle.Critical)
            '戻り値を出力
            pub_fncLogOutPut(ex.Message, "{" & strProcName & "}", True)
            Exit Sub
        End Try

        ' The new entry's RDN is "OU=" plus the name exactly as typed. The entry exists only in
        ' memory until CommitChanges.
        Try
            '追加オブジェクト生成
            dirEntOu = dirEntParent.Children.Add("OU=" & txtname.Text, "OrganizationalUnit")

            '追加オブジェクト属性
            If txtc.Text <> "" Then
                ' Only non-empty boxes are written, so blank fields leave those attributes absent
                ' on the new OU.
                dirEntOu.Properties("c").Add(txtc.Text)
            End If
            If txtpostalCode.Text <> "" Then
                dirEntOu.Properties("postalCode").Add(txtpostalCode.Text)
            End If
            If txtst.Text <> "" Then
                dirEntOu.Properties("st").Add(txtst.Text)
            End If
            If txtl.Text <> "" Then
                dirEntOu.Properties("l").Add(txtl.Text)
            End If
            If txtstreet.Text <> "" Then
                dirEntOu.Properties("street").Add(txtstreet.Text)
            End If
            If txtdescription.Text <> "" Then
                dirEntOu.Properties("description").Add(txtdescription.Text)
            End If
            ' The OU and its attributes are written to the directory together. A rejection, such
            ' as an existing OU of the same name, goes to the Catch and the dialog stays open.
            dirEntOu.CommitChanges()

            ' Name comes from the parent's property cache loaded by RefreshCache.
            strResult = "「" & dirEntParent.Properties("Name").Value & "」に[" & txtname.Text & "]を作成しました。"
            dirEntOu.Dispose()
            dirEntParent.Dispose()

            '戻り値を出力
            pub_fncLogOutPut(strResult, "", False)
            MsgBox(strResult, MsgBoxStyle.Information)

            Me.Close()

        Catch ex As Exception
            Dim strProcName As String = "cmdUpdate_Click"
            '例外が発生した時の処理
            MsgBox("{" & strProcName & "}" & ex.Message, MsgBoxStyle.Critical)

            '引数をログに出力
            pub_fncLogOutPut(ex.Message, "{" & strProcName & "}", True)

        End Try

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Reports Cancel to a caller that opened the form with ShowDialog.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgAddOu_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        '登録先を表示
        lblAdsPath.Text = Replace(Me.Tag.ToString, "LDAP://", "")

    End Sub
End Class
