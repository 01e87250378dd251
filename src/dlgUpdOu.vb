''' <summary>
''' Dialog for editing the country, postal code, state, locality, street and description attributes
''' of one directory object, whose path must be in Me.Tag before the form is shown. Each method
''' opens its own DirectoryEntry on that path with the shared pub_strAccount and pub_strPassword
''' credentials. When the form is shown, subGetData fills the text boxes, labels and property list.
''' cmdUpdate_Click writes the boxes back after a Yes/No prompt, commits, reloads through subGetData
''' and logs the result.
''' </summary>
Public Class dlgUpdOu
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' The result is Cancel even after an update has been committed, because this button only
        ' closes the dialog.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        ' DefaultButton2 makes No the default, so pressing Enter cancels without writing anything.
        If MsgBox("更新してもよろしいですか？", vbQuestion Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = vbNo Then
            Exit Sub
        End If

        Try
            Dim oMyEntry As New DirectoryServices.DirectoryEntry(Me.Tag.ToString, pub_strAccount, pub_strPassword)

            ' Loads the object's current attributes into the entry's cache before the edits are
            ' applied.
            oMyEntry.RefreshCache()

            ' An empty box sets the value to Nothing, which clears the attribute instead of
            ' storing an empty string.
            If txtc.Text = "" Then
                oMyEntry.Properties("c").Value = Nothing
            Else
                oMyEntry.Properties("c").Value = txtc.Text
            End If
            If txtpostalCode.Text = "" Then
                oMyEntry.Properties("postalCode").Value = Nothing
            Else
                oMyEntry.Properties("postalCode").Value = txtpostalCode.Text
            End If
            If txtst.Text = "" Then
                oMyEntry.Properties("st").Value = Nothing
            Else
                oMyEntry.Properties("st").Value = txtst.Text
            End If
            If txtl.Text = "" Then
                oMyEntry.Properties("l").Value = Nothing
            Else
                oMyEntry.Properties("l").Value = txtl.Text
            End If
            If txtstreet.Text = "" Then
                oMyEntry.Properties("street").Value = Nothing
            Else
                oMyEntry.Properties("street").Value = txtstreet.Text
            End If
            If txtdescription.Text = "" Then
                oMyEntry.Properties("description").Value = Nothing
            Else
                oMyEntry.Properties("description").Value = txtdescription.Text
            End If
            ' All six edits go to the directory in this one call; if it throws, the form is not
            ' reloaded and the error is shown and logged.
            oMyEntry.CommitChanges()
            ' The name is read before Dispose, because the entry cannot be used after it is
            ' disposed.
            Dim strWork As String = "「" & oMyEntry.Properties("Name").Value.ToString & "」を更新しました。"
            oMyEntry.Dispose()

            ' Reloads the form so it shows what the directory now holds.
            Call subGetData()

            pub_fncLogOutPut(strWork, "", False)
            MsgBox(strWork, MsgBoxStyle.Information)
        Catch ex As Exception
            Dim strThisName As String = "cmdUpdate_Click"
            MsgBox("{" & strThisName & "}" & ex.Message, MsgBoxStyle.Critical)
            pub_fncLogOutPut(ex.Message, "{" & strThisName & "}", True)
        End Try
    End Sub

    Private Sub subGetData()
        Dim oMyEntry As New DirectoryServices.DirectoryEntry(Me.Tag.ToString, pub_strAccount, pub_strPassword)
        Try
            lblClass.Text = oMyEntry.SchemaClassName
            lblAdsPath.Text = Me.Tag

            ' An attribute that is not set has a Value of Nothing, which leaves the box empty.
            txtc.Text = oMyEntry.Properties("c").Value
            txtpostalCode.Text = oMyEntry.Properties("postalCode").Value
            txtst.Text = oMyEntry.Properties("st").Value
            txtl.Text = oMyEntry.Properties("l").Value
            txtstreet.Text = oMyEntry.Properties("street").Value
            txtdescription.Text = oMyEntry.Properties("description").Value

            'プロパティ
            AddPathAndProperties2(oMyEntry, lvPro, Nothing, Nothing)
        Catch ex As Exception
            Dim strThisName As String = "subGetData"
            MsgBox("{" & strThisName & "}" & ex.Message, MsgBoxStyle.Critical)
            pub_fncLogOutPut(ex.Message, "{" & strThisName & "}", True)
            ' The entry is disposed on both the error path and the normal path.
            oMyEntry.Dispose()
            Exit Sub
        End Try
        oMyEntry.Dispose()
    End Sub

    Private Sub dlgOu_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call subGetData()

        tabObj.SelectTab(0)
    End Sub
End Class
