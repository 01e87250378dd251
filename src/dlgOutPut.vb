' Exports the objects under a chosen tree node to a CSV file. The caller must set tvObj, lvObj,
' objSelNode and Tag, an LDAP path without the scheme, before showing the dialog. The check boxes
' build a type filter string, and chkSub is passed as the last argument. All of these go to
' pub_fncAdSerch together with an open StreamWriter.
Option Explicit On

Imports System.DirectoryServices

Public Class dlgOutPut
    Public tvObj As TreeView
    Public lvObj As ListView
    Public objSelNode As TreeNode

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim srSV As System.IO.StreamWriter = Nothing
        Dim ofdSV As New SaveFileDialog
        Dim strFormat As String = ""
        Dim strLogMessage As String
        Dim strAdsPath As String = "LDAP://" & Me.Tag

        ofdSV.Filter = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
        ofdSV.Title = "保存先のファイルを選択してください"
        ofdSV.RestoreDirectory = True
        ofdSV.OverwritePrompt = True
        ofdSV.CheckPathExists = True
        If ofdSV.ShowDialog = DialogResult.OK Then
            'フォーマット作成
            If chkOu.Checked = True Then
                strFormat = strFormat & "organizationalUnit,"
            End If
            If chkGroup.Checked = True Then
                strFormat = strFormat & "group,"
            End If
            If chkUser.Checked = True Then
                strFormat = strFormat & "user,"
            End If
            If chkAll.Checked = True Then
                strFormat = strFormat & "ALL,"
            End If
            ' False overwrites any existing file, which OverwritePrompt has already confirmed. The
            ' text is written in the system default ANSI code page.
            srSV = New System.IO.StreamWriter(ofdSV.FileName, False, System.Text.Encoding.Default)
            ' pub_fncAdSerch shows and logs its own error and returns False; the file is closed
            ' either way, and no success is reported.
            If Not pub_fncAdSerch(strAdsPath, tvObj, objSelNode, objSelNode.Text, lvObj, srSV, ofdSV.FileName, False, False, 0, strFormat, chkSub.Checked) Then
                srSV.Close()
                Exit Sub
            End If
            srSV.Close()
            strLogMessage = "「" & objSelNode.Text & "」以下のオブジェクトを一覧出力しました。"

            pub_fncLogOutPut(strLogMessage, "", False)

            MsgBox(strLogMessage, MsgBoxStyle.Information)


        End If

    End Sub

    ''' <summary>
    ''' Ticking All checks and locks the three type boxes. Unticking it unlocks them, but they stay
    ''' checked.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        Dim blnEnab As Boolean

        If chkAll.Checked = True Then
            chkOu.Checked = True
            chkGroup.Checked = True
            chkUser.Checked = True
            blnEnab = False
        Else
            blnEnab = True
        End If
        chkOu.Enabled = blnEnab
        chkGroup.Enabled = blnEnab
        chkUser.Enabled = blnEnab

    End Sub

    Private Sub dlgOutPut_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Ticking All here runs the All handler, so the dialog always opens with every type
        ' selected and locked.
        chkAll.Checked = True
    End Sub

    Private Sub chkOu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOu.CheckedChanged
        ' The subtree option only applies when OUs are exported, so clearing OU also clears and
        ' locks chkSub.
        If chkOu.Checked = False Then
            chkSub.Checked = False
            chkSub.Enabled = False
        Else
            chkSub.Enabled = True
        End If
        subAllCheck()

    End Sub

    Private Sub chkGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGroup.CheckedChanged
        subAllCheck()
    End Sub

    ''' <summary>
    ''' When the last type box is cleared, All is ticked again. This re-checks all three boxes, so
    ''' the filter is never empty.
    ''' </summary>
    Private Sub subAllCheck()
        If chkOu.Checked = False And chkGroup.Checked = False And chkUser.Checked = False Then
            chkAll.Checked = True
        End If

    End Sub

    Private Sub chkUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUser.CheckedChanged
        subAllCheck()
    End Sub
End Class
