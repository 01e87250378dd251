<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgUpdGroup
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabObj = New System.Windows.Forms.TabControl
        Me.tab04 = New System.Windows.Forms.TabPage
        Me.txtsAMAccountName = New System.Windows.Forms.TextBox
        Me.txtmail = New System.Windows.Forms.TextBox
        Me.txtdescription = New System.Windows.Forms.TextBox
        Me.txtinfo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.tab02 = New System.Windows.Forms.TabPage
        Me.cmdMemberAdd = New System.Windows.Forms.Button
        Me.cmdMemberRemove = New System.Windows.Forms.Button
        Me.lvMember = New System.Windows.Forms.ListView
        Me.clh0201 = New System.Windows.Forms.ColumnHeader
        Me.clh0202 = New System.Windows.Forms.ColumnHeader
        Me.clh0203 = New System.Windows.Forms.ColumnHeader
        Me.clh0204 = New System.Windows.Forms.ColumnHeader
        Me.tab03 = New System.Windows.Forms.TabPage
        Me.cmdGroupAdd = New System.Windows.Forms.Button
        Me.cmdGroupRemove = New System.Windows.Forms.Button
        Me.lvGroup = New System.Windows.Forms.ListView
        Me.clh0301 = New System.Windows.Forms.ColumnHeader
        Me.clh0302 = New System.Windows.Forms.ColumnHeader
        Me.clh0303 = New System.Windows.Forms.ColumnHeader
        Me.clh0304 = New System.Windows.Forms.ColumnHeader
        Me.tab01 = New System.Windows.Forms.TabPage
        Me.lvPro = New System.Windows.Forms.ListView
        Me.clh0101 = New System.Windows.Forms.ColumnHeader
        Me.clh0102 = New System.Windows.Forms.ColumnHeader
        Me.clh0103 = New System.Windows.Forms.ColumnHeader
        Me.cmdClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblClass = New System.Windows.Forms.Label
        Me.lblAdsPath = New System.Windows.Forms.Label
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblRange = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.tabObj.SuspendLayout()
        Me.tab04.SuspendLayout()
        Me.tab02.SuspendLayout()
        Me.tab03.SuspendLayout()
        Me.tab01.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabObj
        '
        Me.tabObj.Controls.Add(Me.tab04)
        Me.tabObj.Controls.Add(Me.tab02)
        Me.tabObj.Controls.Add(Me.tab03)
        Me.tabObj.Controls.Add(Me.tab01)
        Me.tabObj.Location = New System.Drawing.Point(8, 48)
        Me.tabObj.Name = "tabObj"
        Me.tabObj.SelectedIndex = 0
        Me.tabObj.Size = New System.Drawing.Size(536, 352)
        Me.tabObj.TabIndex = 23
        '
        'tab04
        '
        Me.tab04.Controls.Add(Me.lblType)
        Me.tab04.Controls.Add(Me.lblRange)
        Me.tab04.Controls.Add(Me.Label6)
        Me.tab04.Controls.Add(Me.Label5)
        Me.tab04.Controls.Add(Me.txtsAMAccountName)
        Me.tab04.Controls.Add(Me.txtmail)
        Me.tab04.Controls.Add(Me.txtdescription)
        Me.tab04.Controls.Add(Me.txtinfo)
        Me.tab04.Controls.Add(Me.Label4)
        Me.tab04.Controls.Add(Me.Label3)
        Me.tab04.Controls.Add(Me.Label7)
        Me.tab04.Controls.Add(Me.Label8)
        Me.tab04.Location = New System.Drawing.Point(4, 21)
        Me.tab04.Name = "tab04"
        Me.tab04.Padding = New System.Windows.Forms.Padding(3)
        Me.tab04.Size = New System.Drawing.Size(528, 327)
        Me.tab04.TabIndex = 3
        Me.tab04.Text = "プロパティ"
        Me.tab04.UseVisualStyleBackColor = True
        '
        'txtsAMAccountName
        '
        Me.txtsAMAccountName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtsAMAccountName.Location = New System.Drawing.Point(189, 11)
        Me.txtsAMAccountName.Name = "txtsAMAccountName"
        Me.txtsAMAccountName.Size = New System.Drawing.Size(184, 19)
        Me.txtsAMAccountName.TabIndex = 1
        '
        'txtmail
        '
        Me.txtmail.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtmail.Location = New System.Drawing.Point(81, 63)
        Me.txtmail.Name = "txtmail"
        Me.txtmail.Size = New System.Drawing.Size(292, 19)
        Me.txtmail.TabIndex = 3
        '
        'txtdescription
        '
        Me.txtdescription.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtdescription.Location = New System.Drawing.Point(81, 36)
        Me.txtdescription.Name = "txtdescription"
        Me.txtdescription.Size = New System.Drawing.Size(292, 19)
        Me.txtdescription.TabIndex = 2
        '
        'txtinfo
        '
        Me.txtinfo.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtinfo.Location = New System.Drawing.Point(81, 91)
        Me.txtinfo.Multiline = True
        Me.txtinfo.Name = "txtinfo"
        Me.txtinfo.Size = New System.Drawing.Size(292, 44)
        Me.txtinfo.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(51, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 14)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "メモ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(16, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 14)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "電子メール"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(44, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 14)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "説明"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(22, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(161, 14)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "グループ名（Windows2000以前）"
        '
        'tab02
        '
        Me.tab02.Controls.Add(Me.cmdMemberAdd)
        Me.tab02.Controls.Add(Me.cmdMemberRemove)
        Me.tab02.Controls.Add(Me.lvMember)
        Me.tab02.Location = New System.Drawing.Point(4, 21)
        Me.tab02.Name = "tab02"
        Me.tab02.Padding = New System.Windows.Forms.Padding(3)
        Me.tab02.Size = New System.Drawing.Size(528, 327)
        Me.tab02.TabIndex = 1
        Me.tab02.Text = "メンバ"
        Me.tab02.UseVisualStyleBackColor = True
        '
        'cmdMemberAdd
        '
        Me.cmdMemberAdd.Location = New System.Drawing.Point(346, 295)
        Me.cmdMemberAdd.Name = "cmdMemberAdd"
        Me.cmdMemberAdd.Size = New System.Drawing.Size(85, 26)
        Me.cmdMemberAdd.TabIndex = 6
        Me.cmdMemberAdd.Text = "追加"
        Me.cmdMemberAdd.UseVisualStyleBackColor = True
        '
        'cmdMemberRemove
        '
        Me.cmdMemberRemove.Location = New System.Drawing.Point(437, 295)
        Me.cmdMemberRemove.Name = "cmdMemberRemove"
        Me.cmdMemberRemove.Size = New System.Drawing.Size(85, 26)
        Me.cmdMemberRemove.TabIndex = 7
        Me.cmdMemberRemove.Text = "削除"
        Me.cmdMemberRemove.UseVisualStyleBackColor = True
        '
        'lvMember
        '
        Me.lvMember.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clh0201, Me.clh0202, Me.clh0203, Me.clh0204})
        Me.lvMember.FullRowSelect = True
        Me.lvMember.GridLines = True
        Me.lvMember.Location = New System.Drawing.Point(3, 6)
        Me.lvMember.MultiSelect = False
        Me.lvMember.Name = "lvMember"
        Me.lvMember.Size = New System.Drawing.Size(519, 283)
        Me.lvMember.TabIndex = 5
        Me.lvMember.UseCompatibleStateImageBehavior = False
        Me.lvMember.View = System.Windows.Forms.View.Details
        '
        'clh0201
        '
        Me.clh0201.Text = "No"
        Me.clh0201.Width = 29
        '
        'clh0202
        '
        Me.clh0202.Text = "Class"
        Me.clh0202.Width = 87
        '
        'clh0203
        '
        Me.clh0203.Text = "Name"
        Me.clh0203.Width = 143
        '
        'clh0204
        '
        Me.clh0204.Text = "AdsPath"
        Me.clh0204.Width = 245
        '
        'tab03
        '
        Me.tab03.Controls.Add(Me.cmdGroupAdd)
        Me.tab03.Controls.Add(Me.cmdGroupRemove)
        Me.tab03.Controls.Add(Me.lvGroup)
        Me.tab03.Location = New System.Drawing.Point(4, 21)
        Me.tab03.Name = "tab03"
        Me.tab03.Padding = New System.Windows.Forms.Padding(3)
        Me.tab03.Size = New System.Drawing.Size(528, 327)
        Me.tab03.TabIndex = 2
        Me.tab03.Text = "所属するグループ"
        Me.tab03.UseVisualStyleBackColor = True
        '
        'cmdGroupAdd
        '
        Me.cmdGroupAdd.Location = New System.Drawing.Point(346, 295)
        Me.cmdGroupAdd.Name = "cmdGroupAdd"
        Me.cmdGroupAdd.Size = New System.Drawing.Size(85, 26)
        Me.cmdGroupAdd.TabIndex = 9
        Me.cmdGroupAdd.Text = "追加"
        Me.cmdGroupAdd.UseVisualStyleBackColor = True
        '
        'cmdGroupRemove
        '
        Me.cmdGroupRemove.Location = New System.Drawing.Point(437, 295)
        Me.cmdGroupRemove.Name = "cmdGroupRemove"
        Me.cmdGroupRemove.Size = New System.Drawing.Size(85, 26)
        Me.cmdGroupRemove.TabIndex = 10
        Me.cmdGroupRemove.Text = "削除"
        Me.cmdGroupRemove.UseVisualStyleBackColor = True
        '
        'lvGroup
        '
        Me.lvGroup.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clh0301, Me.clh0302, Me.clh0303, Me.clh0304})
        Me.lvGroup.FullRowSelect = True
        Me.lvGroup.GridLines = True
        Me.lvGroup.Location = New System.Drawing.Point(3, 6)
        Me.lvGroup.MultiSelect = False
        Me.lvGroup.Name = "lvGroup"
        Me.lvGroup.Size = New System.Drawing.Size(519, 283)
        Me.lvGroup.TabIndex = 8
        Me.lvGroup.UseCompatibleStateImageBehavior = False
        Me.lvGroup.View = System.Windows.Forms.View.Details
        '
        'clh0301
        '
        Me.clh0301.Text = "No"
        Me.clh0301.Width = 29
        '
        'clh0302
        '
        Me.clh0302.Text = "Class"
        Me.clh0302.Width = 87
        '
        'clh0303
        '
        Me.clh0303.Text = "Name"
        Me.clh0303.Width = 143
        '
        'clh0304
        '
        Me.clh0304.Text = "AdsPath"
        Me.clh0304.Width = 245
        '
        'tab01
        '
        Me.tab01.Controls.Add(Me.lvPro)
        Me.tab01.Location = New System.Drawing.Point(4, 21)
        Me.tab01.Name = "tab01"
        Me.tab01.Padding = New System.Windows.Forms.Padding(3)
        Me.tab01.Size = New System.Drawing.Size(528, 327)
        Me.tab01.TabIndex = 0
        Me.tab01.Text = "プロパティリスト"
        Me.tab01.UseVisualStyleBackColor = True
        '
        'lvPro
        '
        Me.lvPro.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clh0101, Me.clh0102, Me.clh0103})
        Me.lvPro.FullRowSelect = True
        Me.lvPro.GridLines = True
        Me.lvPro.Location = New System.Drawing.Point(3, 6)
        Me.lvPro.MultiSelect = False
        Me.lvPro.Name = "lvPro"
        Me.lvPro.Size = New System.Drawing.Size(519, 315)
        Me.lvPro.TabIndex = 11
        Me.lvPro.UseCompatibleStateImageBehavior = False
        Me.lvPro.View = System.Windows.Forms.View.Details
        '
        'clh0101
        '
        Me.clh0101.Text = "No"
        Me.clh0101.Width = 30
        '
        'clh0102
        '
        Me.clh0102.Text = "プロパティ名"
        Me.clh0102.Width = 132
        '
        'clh0103
        '
        Me.clh0103.Text = "値..."
        Me.clh0103.Width = 341
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(459, 406)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 26)
        Me.cmdClose.TabIndex = 13
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 12)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "オブジェクトタイプ："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 12)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "AdsPath："
        '
        'lblClass
        '
        Me.lblClass.AutoSize = True
        Me.lblClass.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblClass.Location = New System.Drawing.Point(96, 9)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(36, 14)
        Me.lblClass.TabIndex = 32
        Me.lblClass.Text = "LDAP"
        '
        'lblAdsPath
        '
        Me.lblAdsPath.AutoSize = True
        Me.lblAdsPath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAdsPath.Location = New System.Drawing.Point(96, 29)
        Me.lblAdsPath.Name = "lblAdsPath"
        Me.lblAdsPath.Size = New System.Drawing.Size(36, 14)
        Me.lblAdsPath.TabIndex = 31
        Me.lblAdsPath.Text = "LDAP"
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(368, 406)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(85, 26)
        Me.cmdUpdate.TabIndex = 12
        Me.cmdUpdate.Text = "更新"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(20, 164)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 14)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "グループの範囲"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(20, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 14)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "グループの種類"
        '
        'lblRange
        '
        Me.lblRange.AutoSize = True
        Me.lblRange.Location = New System.Drawing.Point(105, 166)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.Size = New System.Drawing.Size(38, 12)
        Me.lblRange.TabIndex = 43
        Me.lblRange.Text = "Label9"
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(105, 192)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(44, 12)
        Me.lblType.TabIndex = 44
        Me.lblType.Text = "Label10"
        '
        'dlgUpdGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(553, 438)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblClass)
        Me.Controls.Add(Me.lblAdsPath)
        Me.Controls.Add(Me.tabObj)
        Me.Controls.Add(Me.cmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgUpdGroup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Group"
        Me.tabObj.ResumeLayout(False)
        Me.tab04.ResumeLayout(False)
        Me.tab04.PerformLayout()
        Me.tab02.ResumeLayout(False)
        Me.tab03.ResumeLayout(False)
        Me.tab01.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabObj As System.Windows.Forms.TabControl
    Friend WithEvents tab01 As System.Windows.Forms.TabPage
    Friend WithEvents lvPro As System.Windows.Forms.ListView
    Friend WithEvents clh0101 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clh0102 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clh0103 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tab02 As System.Windows.Forms.TabPage
    Friend WithEvents lvMember As System.Windows.Forms.ListView
    Friend WithEvents clh0201 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clh0202 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clh0203 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clh0204 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tab03 As System.Windows.Forms.TabPage
    Friend WithEvents lvGroup As System.Windows.Forms.ListView
    Friend WithEvents clh0301 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clh0302 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clh0303 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clh0304 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tab04 As System.Windows.Forms.TabPage
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents lblAdsPath As System.Windows.Forms.Label
    Friend WithEvents txtsAMAccountName As System.Windows.Forms.TextBox
    Friend WithEvents txtmail As System.Windows.Forms.TextBox
    Friend WithEvents txtdescription As System.Windows.Forms.TextBox
    Friend WithEvents txtinfo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdMemberAdd As System.Windows.Forms.Button
    Friend WithEvents cmdMemberRemove As System.Windows.Forms.Button
    Friend WithEvents cmdGroupAdd As System.Windows.Forms.Button
    Friend WithEvents cmdGroupRemove As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblRange As System.Windows.Forms.Label
End Class
