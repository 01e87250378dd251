<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAddUser
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.txtname = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblAdsPath = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtsn = New System.Windows.Forms.TextBox
        Me.txtgivenName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtuserPrincipalName = New System.Windows.Forms.TextBox
        Me.txtsAMAccountName = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtPassConf = New System.Windows.Forms.TextBox
        Me.txtPass = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkACCOUNTDISABLE = New System.Windows.Forms.CheckBox
        Me.chkDONT_EXPIRE_PASSWORD = New System.Windows.Forms.CheckBox
        Me.chkPASSWD_CANT_CHANGE = New System.Windows.Forms.CheckBox
        Me.chkpwdLastSet = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(250, 424)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(85, 26)
        Me.cmdUpdate.TabIndex = 12
        Me.cmdUpdate.Text = "登録"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(341, 424)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 26)
        Me.cmdClose.TabIndex = 13
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'txtname
        '
        Me.txtname.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtname.Location = New System.Drawing.Point(73, 37)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(292, 19)
        Me.txtname.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(38, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "名前"
        '
        'lblAdsPath
        '
        Me.lblAdsPath.AutoSize = True
        Me.lblAdsPath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAdsPath.Location = New System.Drawing.Point(73, 10)
        Me.lblAdsPath.Name = "lblAdsPath"
        Me.lblAdsPath.Size = New System.Drawing.Size(40, 14)
        Me.lblAdsPath.TabIndex = 45
        Me.lblAdsPath.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "作成先"
        '
        'txtsn
        '
        Me.txtsn.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtsn.Location = New System.Drawing.Point(73, 62)
        Me.txtsn.Name = "txtsn"
        Me.txtsn.Size = New System.Drawing.Size(292, 19)
        Me.txtsn.TabIndex = 2
        '
        'txtgivenName
        '
        Me.txtgivenName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtgivenName.Location = New System.Drawing.Point(73, 87)
        Me.txtgivenName.Name = "txtgivenName"
        Me.txtgivenName.Size = New System.Drawing.Size(292, 19)
        Me.txtgivenName.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(48, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 12)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "名"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(48, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 12)
        Me.Label8.TabIndex = 53
        Me.Label8.Text = "姓"
        '
        'txtuserPrincipalName
        '
        Me.txtuserPrincipalName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtuserPrincipalName.Location = New System.Drawing.Point(73, 143)
        Me.txtuserPrincipalName.Name = "txtuserPrincipalName"
        Me.txtuserPrincipalName.Size = New System.Drawing.Size(292, 19)
        Me.txtuserPrincipalName.TabIndex = 4
        '
        'txtsAMAccountName
        '
        Me.txtsAMAccountName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtsAMAccountName.Location = New System.Drawing.Point(73, 185)
        Me.txtsAMAccountName.Name = "txtsAMAccountName"
        Me.txtsAMAccountName.Size = New System.Drawing.Size(292, 19)
        Me.txtsAMAccountName.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 170)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(205, 12)
        Me.Label19.TabIndex = 73
        Me.Label19.Text = "ユーザー　ログオン名（Windows2000以前）"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 128)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(101, 12)
        Me.Label20.TabIndex = 72
        Me.Label20.Text = "ユーザー　ログオン名"
        '
        'txtPassConf
        '
        Me.txtPassConf.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPassConf.Location = New System.Drawing.Point(73, 279)
        Me.txtPassConf.Name = "txtPassConf"
        Me.txtPassConf.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassConf.Size = New System.Drawing.Size(292, 19)
        Me.txtPassConf.TabIndex = 7
        '
        'txtPass
        '
        Me.txtPass.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPass.Location = New System.Drawing.Point(73, 242)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Size = New System.Drawing.Size(292, 19)
        Me.txtPass.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 264)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 12)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "パスワードの確認入力"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 227)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 12)
        Me.Label4.TabIndex = 76
        Me.Label4.Text = "パスワード"
        '
        'chkACCOUNTDISABLE
        '
        Me.chkACCOUNTDISABLE.AutoSize = True
        Me.chkACCOUNTDISABLE.Location = New System.Drawing.Point(73, 386)
        Me.chkACCOUNTDISABLE.Name = "chkACCOUNTDISABLE"
        Me.chkACCOUNTDISABLE.Size = New System.Drawing.Size(102, 16)
        Me.chkACCOUNTDISABLE.TabIndex = 11
        Me.chkACCOUNTDISABLE.Text = "アカウントは無効"
        Me.chkACCOUNTDISABLE.UseVisualStyleBackColor = True
        '
        'chkDONT_EXPIRE_PASSWORD
        '
        Me.chkDONT_EXPIRE_PASSWORD.AutoSize = True
        Me.chkDONT_EXPIRE_PASSWORD.Location = New System.Drawing.Point(73, 364)
        Me.chkDONT_EXPIRE_PASSWORD.Name = "chkDONT_EXPIRE_PASSWORD"
        Me.chkDONT_EXPIRE_PASSWORD.Size = New System.Drawing.Size(144, 16)
        Me.chkDONT_EXPIRE_PASSWORD.TabIndex = 10
        Me.chkDONT_EXPIRE_PASSWORD.Text = "パスワードを無期限にする"
        Me.chkDONT_EXPIRE_PASSWORD.UseVisualStyleBackColor = True
        '
        'chkPASSWD_CANT_CHANGE
        '
        Me.chkPASSWD_CANT_CHANGE.AutoSize = True
        Me.chkPASSWD_CANT_CHANGE.Location = New System.Drawing.Point(73, 342)
        Me.chkPASSWD_CANT_CHANGE.Name = "chkPASSWD_CANT_CHANGE"
        Me.chkPASSWD_CANT_CHANGE.Size = New System.Drawing.Size(193, 16)
        Me.chkPASSWD_CANT_CHANGE.TabIndex = 9
        Me.chkPASSWD_CANT_CHANGE.Text = "ユーザーはパスワードを変更できない"
        Me.chkPASSWD_CANT_CHANGE.UseVisualStyleBackColor = True
        '
        'chkpwdLastSet
        '
        Me.chkpwdLastSet.AutoSize = True
        Me.chkpwdLastSet.Location = New System.Drawing.Point(73, 320)
        Me.chkpwdLastSet.Name = "chkpwdLastSet"
        Me.chkpwdLastSet.Size = New System.Drawing.Size(260, 16)
        Me.chkpwdLastSet.TabIndex = 8
        Me.chkpwdLastSet.Text = "ユーザーは次回ログオン時にパスワード変更が必要"
        Me.chkpwdLastSet.UseVisualStyleBackColor = True
        '
        'dlgAddUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(435, 461)
        Me.Controls.Add(Me.chkACCOUNTDISABLE)
        Me.Controls.Add(Me.chkDONT_EXPIRE_PASSWORD)
        Me.Controls.Add(Me.chkPASSWD_CANT_CHANGE)
        Me.Controls.Add(Me.chkpwdLastSet)
        Me.Controls.Add(Me.txtPassConf)
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtuserPrincipalName)
        Me.Controls.Add(Me.txtsAMAccountName)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtsn)
        Me.Controls.Add(Me.txtgivenName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.txtname)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblAdsPath)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAddUser"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AddUser"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblAdsPath As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtsn As System.Windows.Forms.TextBox
    Friend WithEvents txtgivenName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtuserPrincipalName As System.Windows.Forms.TextBox
    Friend WithEvents txtsAMAccountName As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtPassConf As System.Windows.Forms.TextBox
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkACCOUNTDISABLE As System.Windows.Forms.CheckBox
    Friend WithEvents chkDONT_EXPIRE_PASSWORD As System.Windows.Forms.CheckBox
    Friend WithEvents chkPASSWD_CANT_CHANGE As System.Windows.Forms.CheckBox
    Friend WithEvents chkpwdLastSet As System.Windows.Forms.CheckBox

End Class
