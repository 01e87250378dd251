' Lets the user pick a destination container from a directory tree and move an object into it. The
' tree is filled by calling pub_fncAdSerch from the root on show and again for each selected node.
' On confirmation, the object whose path is in the form's Tag is moved under the selected node's
' path. Tag must hold a full LDAP path before the form is shown, because the Shown handler calls
' Tag.ToString.
Option Explicit On
Imports System.DirectoryServices

Public Class dlgOuTree

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub tvObj_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvObj.AfterSelect
        Dim strAdsPath As String = "LDAP://" & e.Node.Tag
        pub_fncAdSerch(strAdsPath, tvObj, e.Node, "", Nothing, Nothing, "", True, Me.Tag.ToString, 0, "", False)
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        If tvObj.SelectedNode IsNot Nothing Then
            Dim strMoveName As String = tvObj.SelectedNode.Text
            Dim strMoveAdsPath As String = tvObj.SelectedNode.Tag
            Dim strLogMessage As String

            ' DefaultButton2 makes No the default, so pressing Enter does not start the move.
            If MsgBox("「" & strMoveName & "」へ移動します。よろしいですか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Dim deObj As System.DirectoryServices.DirectoryEntry
                Dim deMoveOu As System.DirectoryServices.DirectoryEntry
                Try
                    ' Me.Tag is used as-is, because it already carries the LDAP prefix; only the
                    ' node tag needs it added. RefreshCache forces a bind, so a bad path or bad
                    ' credentials fails in this block, before any move is tried.
                    deObj = New System.DirectoryServices.DirectoryEntry(Me.Tag.ToString, pub_strAccount, pub_strPassword)
                    deObj.RefreshCache()
                    deMoveOu = New System.DirectoryServices.DirectoryEntry("LDAP://" & strMoveAdsPath, pub_strAccount, pub_strPassword)
                    deMoveOu.RefreshCache()
                Catch exc As Exception
                    Dim strFuncName As String = "cmdUpdate_Click"
                    MsgBox("{" & strFuncName & "}" & exc.Message, MsgBoxStyle.Critical)
                    pub_fncLogOutPut(exc.Message, "{" & strFuncName & "}", True)
                    Exit Sub
                End Try
                Try
                    deObj.MoveTo(deMoveOu)
                Catch exc As Exception
                    Dim strFuncName As String = "cmdUpdate_Click"
                    MsgBox("{" & strFuncName & "}" & exc.Message, MsgBoxStyle.Critical)
                    pub_fncLogOutPut(exc.Message, "{" & strFuncName & "}", True)
                    Exit Sub
                End Try
                ' The name is read after MoveTo, from the entry that was moved.
                strLogMessage = "[" & deObj.Properties("name").Value.ToString & "]を「" & strMoveName & "」へ移動しました。"
                pub_fncLogOutPut(strLogMessage, "", False)
                MsgBox(strLogMessage, MsgBoxStyle.Information)
                deObj.Close()
                deMoveOu.Close()
                Me.Close()
            End If
        End If

    End Sub

    Private Sub dlgOuTree_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim Root As New TreeNode

        tvObj.Nodes.Clear()
        ' The root path is the node key and its tag, and the domain path is the text shown.
        Root = tvObj.Nodes.Add(pub_strRootAdsPath, pub_strRootDomainPath)
        Root.Tag = pub_strRootAdsPath
        Dim strAdsPath As String = "LDAP://" & Root.Tag
        Call pub_fncAdSerch(strAdsPath, tvObj, Root, "", Nothing, Nothing, "", True, Me.Tag.ToString, 0, "", False)

    End Sub
End Class
