''' <summary>
''' Lists every group object found under the shared root path, bound with the shared account and
''' password, and returns the rows the user picks through the shared selection array. The Shown
''' handler fills lvGroup with four columns: running number, schema class, name and distinguished
''' name. The select handler reads columns 1 to 3 of each selected row back out. Tag must be set
''' before the dialog is shown, because it is read on every search result.
''' </summary>
Public Class dlgGroupList
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' The Cancel result lets the caller tell closing apart from selecting; the shared
        ' selection array is left as it was.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Dim intCount As Integer
        ' Stays Nothing when no row is selected, so the shared array is then set to Nothing.
        Dim strSelectValue()() As String = Nothing
        Dim myItem As ListViewItem
        Dim strClass As String
        Dim strName As String
        Dim strAdsPath As String

        intCount = 0
        For Each myItem In Me.lvGroup.SelectedItems
            strClass = myItem.SubItems.Item(1).Text
            strName = myItem.SubItems.Item(2).Text
            strAdsPath = myItem.SubItems.Item(3).Text

            ' Grows the outer array to intCount + 1 slots; the new slot starts as Nothing, and the
            ' next ReDim gives it four elements, indices 0 to 3.
            ReDim Preserve strSelectValue(intCount)
            ReDim Preserve strSelectValue(intCount)(3)

            ' Each entry becomes {"0", class, name, distinguished name}; for example, two selected
            ' rows give two inner arrays of four strings each.
            strSelectValue(intCount)(0) = "0"
            strSelectValue(intCount)(1) = strClass
            strSelectValue(intCount)(2) = strName
            strSelectValue(intCount)(3) = strAdsPath

            intCount = intCount + 1
        Next

        pub_strSelectValue = strSelectValue

        Me.Close()
    End Sub

    Private Sub dlgGroupList_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'ルートOUをバインド
        Dim objpDirectoryEntry As New System.DirectoryServices.DirectoryEntry("LDAP://" & pub_strRootAdsPath, pub_strAccount, pub_strPassword)

        '検索オブジェクト生成
        Dim objpDirectorySearcher As New System.DirectoryServices.DirectorySearcher(objpDirectoryEntry)

        '検索結果のDirectoryEntry
        Dim objpDirectoryEntryResult As System.DirectoryServices.DirectoryEntry

        Dim objpSearchResult As System.DirectoryServices.SearchResult

        ' Column 0 numbers start at 1 and count only the rows actually added.
        Dim intCount As Integer = 1

        'フィルタ設定（すべてのグループ: objectClass=group）
        objpDirectorySearcher.Filter = "(objectClass=group)"

        lvGroup.Items.Clear()

        For Each objpSearchResult In objpDirectorySearcher.FindAll
            objpDirectoryEntryResult = objpSearchResult.GetDirectoryEntry
            If Me.Tag.ToString() <> "LDAP://" & objpDirectoryEntryResult.Properties("distinguishedName").Value.ToString Then
                Dim strList() As String = {CStr(intCount), _
                                           objpDirectoryEntryResult.SchemaClassName, _
                                           objpDirectoryEntryResult.Properties("Name").Value.ToString, _
                                           objpDirectoryEntryResult.Properties("distinguishedName").Value.ToString}

                lvGroup.Items.Add(New ListViewItem(strList))
                intCount = intCount + 1
            End If

        Next objpSearchResult

    End Sub
End Class
