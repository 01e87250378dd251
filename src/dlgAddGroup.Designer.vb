<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAddGroup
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
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.txtname = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblAdsPath = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtsAMAccountName = New System.Windows.Forms.TextBox
        Me.txtmail = New System.Windows.Forms.TextBox
        Me.txtdescription = New System.Windows.Forms.TextBox
        Me.txtinfo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdbUniversal = New System.Windows.Forms.RadioButton
        Me.rdbGlocal = New System.Windows.Forms.RadioButton
        Me.rdbDomainLocal = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rdbLocal = New System.Windows.Forms.RadioButton
        Me.rdbSecurity = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(250, 290)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(85, 26)
        Me.cmdUpdate.TabIndex = 11
        Me.cmdUpdate.Text = "登録"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(341, 290)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 26)
        Me.cmdClose.TabIndex = 12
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
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "名前"
        '
        'lblAdsPath
        '
        Me.lblAdsPath.AutoSize = True
        Me.lblAdsPath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAdsPath.Location = New System.Drawing.Point(73, 10)
        Me.lblAdsPath.Name = "lblAdsPath"
        Me.lblAdsPath.Size = New System.Drawing.Size(40, 14)
        Me.lblAdsPath.TabIndex = 27
        Me.lblAdsPath.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "作成先"
        '
        'txtsAMAccountName
        '
        Me.txtsAMAccountName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtsAMAccountName.Location = New System.Drawing.Point(181, 62)
        Me.txtsAMAccountName.Name = "txtsAMAccountName"
        Me.txtsAMAccountName.Size = New System.Drawing.Size(184, 19)
        Me.txtsAMAccountName.TabIndex = 2
        '
        'txtmail
        '
        Me.txtmail.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtmail.Location = New System.Drawing.Point(73, 114)
        Me.txtmail.Name = "txtmail"
        Me.txtmail.Size = New System.Drawing.Size(292, 19)
        Me.txtmail.TabIndex = 4
        '
        'txtdescription
        '
        Me.txtdescription.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtdescription.Location = New System.Drawing.Point(73, 87)
        Me.txtdescription.Name = "txtdescription"
        Me.txtdescription.Size = New System.Drawing.Size(292, 19)
        Me.txtdescription.TabIndex = 3
        '
        'txtinfo
        '
        Me.txtinfo.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtinfo.Location = New System.Drawing.Point(73, 142)
        Me.txtinfo.Multiline = True
        Me.txtinfo.Name = "txtinfo"
        Me.txtinfo.Size = New System.Drawing.Size(292, 44)
        Me.txtinfo.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(43, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 12)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "メモ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 12)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "電子メール"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(36, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "説明"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(159, 12)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "グループ名（Windows2000以前）"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdbUniversal)
        Me.GroupBox1.Controls.Add(Me.rdbGlocal)
        Me.GroupBox1.Controls.Add(Me.rdbDomainLocal)
        Me.GroupBox1.Location = New System.Drawing.Point(28, 192)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(165, 88)
        Me.GroupBox1.TabIndex = 57
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "グループの範囲"
        '
        'rdbUniversal
        '
        Me.rdbUniversal.AutoSize = True
        Me.rdbUniversal.Location = New System.Drawing.Point(17, 62)
        Me.rdbUniversal.Name = "rdbUniversal"
        Me.rdbUniversal.Size = New System.Drawing.Size(82, 16)
        Me.rdbUniversal.TabIndex = 8
        Me.rdbUniversal.TabStop = True
        Me.rdbUniversal.Text = "ユニバーサル"
        Me.rdbUniversal.UseVisualStyleBackColor = True
        '
        'rdbGlocal
        '
        Me.rdbGlocal.AutoSize = True
        Me.rdbGlocal.Location = New System.Drawing.Point(17, 40)
        Me.rdbGlocal.Name = "rdbGlocal"
        Me.rdbGlocal.Size = New System.Drawing.Size(71, 16)
        Me.rdbGlocal.TabIndex = 7
        Me.rdbGlocal.TabStop = True
        Me.rdbGlocal.Text = "グローバル"
        Me.rdbGlocal.UseVisualStyleBackColor = True
        '
        'rdbDomainLocal
        '
        Me.rdbDomainLocal.AutoSize = True
        Me.rdbDomainLocal.Location = New System.Drawing.Point(17, 18)
        Me.rdbDomainLocal.Name = "rdbDomainLocal"
        Me.rdbDomainLocal.Size = New System.Drawing.Size(104, 16)
        Me.rdbDomainLocal.TabIndex = 6
        Me.rdbDomainLocal.TabStop = True
        Me.rdbDomainLocal.Text = "ドメイン　ローカル"
        Me.rdbDomainLocal.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdbLocal)
        Me.GroupBox2.Controls.Add(Me.rdbSecurity)
        Me.GroupBox2.Location = New System.Drawing.Point(200, 192)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(165, 88)
        Me.GroupBox2.TabIndex = 58
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "グループの種類"
        '
        'rdbLocal
        '
        Me.rdbLocal.AutoSize = True
        Me.rdbLocal.Location = New System.Drawing.Point(17, 40)
        Me.rdbLocal.Name = "rdbLocal"
        Me.rdbLocal.Size = New System.Drawing.Size(47, 16)
        Me.rdbLocal.TabIndex = 10
        Me.rdbLocal.TabStop = True
        Me.rdbLocal.Text = "配布"
        Me.rdbLocal.UseVisualStyleBackColor = True
        '
        'rdbSecurity
        '
        Me.rdbSecurity.AutoSize = True
        Me.rdbSecurity.Location = New System.Drawing.Point(17, 18)
        Me.rdbSecurity.Name = "rdbSecurity"
        Me.rdbSecurity.Size = New System.Drawing.Size(74, 16)
        Me.rdbSecurity.TabIndex = 9
        Me.rdbSecurity.TabStop = True
        Me.rdbSecurity.Text = "セキュリティ"
        Me.rdbSecurity.UseVisualStyleBackColor = True
        '
        'dlgAddGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(435, 326)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtsAMAccountName)
        Me.Controls.Add(Me.txtmail)
        Me.Controls.Add(Me.txtdescription)
        Me.Controls.Add(Me.txtinfo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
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
        Me.Name = "dlgAddGroup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AddGroup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblAdsPath As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtsAMAccountName As System.Windows.Forms.TextBox
    Friend WithEvents txtmail As System.Windows.Forms.TextBox
    Friend WithEvents txtdescription As System.Windows.Forms.TextBox
    Friend WithEvents txtinfo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbUniversal As System.Windows.Forms.RadioButton
    Friend WithEvents rdbGlocal As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDomainLocal As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbLocal As System.Windows.Forms.RadioButton
    Friend WithEvents rdbSecurity As System.Windows.Forms.RadioButton
End Class
