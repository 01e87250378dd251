' Shows one directory entry whose LDAP path is in the form's Tag: on Shown it binds with the
' shared account and password, fills the labels and three list views, and then disposes the entry.
Imports System.DirectoryServices

Public Class dlgDetail

    Private Sub dlgDetail_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Tag must hold the path before the form is shown, because it is both the bind path and
        ' the displayed path.
        Dim oEntry As DirectoryEntry

        'LDAPに接続
        oEntry = New DirectoryEntry(Me.Tag.ToString(), pub_strAccount, pub_strPassword)

        Try
            ' Errors while reading the entry or filling the lists are caught; they are shown and
            ' logged, and the dialog stays open.
            Me.lblClass.Text = oEntry.SchemaClassName
            Me.TextBox1.Text = oEntry.SchemaClassName & " " & oEntry.Name
            Me.lblAdsPath.Text = Me.Tag

            ' The open entry is passed in here, so this call must come before Dispose.
            Call AddPathAndProperties2(oEntry, Me.lvPro, Me.lvMember, Me.lvGroup)
        Catch ex As Exception
            Dim strRoutine As String

            strRoutine = "dlgDetail_Shown"
            MsgBox("{" & strRoutine & "}" & ex.Message, MsgBoxStyle.Critical)
            Call pub_fncLogOutPut(ex.Message, "{" & strRoutine & "}", True)
        End Try

        ' This is outside the Try, so the entry is released even when reading it failed.
        oEntry.Dispose()

        Me.tabObj.SelectTab(0)
    End Sub


    Private Sub cmdEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEnd.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub
End Class
