<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgUpdOu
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabObj = New System.Windows.Forms.TabControl
        Me.tab04 = New System.Windows.Forms.TabPage
        Me.txtc = New System.Windows.Forms.TextBox
        Me.txtl = New System.Windows.Forms.TextBox
        Me.txtst = New System.Windows.Forms.TextBox
        Me.txtpostalCode = New System.Windows.Forms.TextBox
        Me.txtdescription = New System.Windows.Forms.TextBox
        Me.txtstreet = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tab01 = New System.Windows.Forms.TabPage
        Me.lvPro = New System.Windows.Forms.ListView
        Me.clh0101 = New System.Windows.Forms.ColumnHeader
        Me.clh0102 = New System.Windows.Forms.ColumnHeader
        Me.clh0103 = New System.Windows.Forms.ColumnHeader
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblClass = New System.Windows.Forms.Label
        Me.lblAdsPath = New System.Windows.Forms.Label
        Me.tabObj.SuspendLayout()
        Me.tab04.SuspendLayout()
        Me.tab01.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabObj
        '
        Me.tabObj.Controls.Add(Me.tab04)
        Me.tabObj.Controls.Add(Me.tab01)
        Me.tabObj.Location = New System.Drawing.Point(8, 48)
        Me.tabObj.Name = "tabObj"
        Me.tabObj.SelectedIndex = 0
        Me.tabObj.Size = New System.Drawing.Size(536, 352)
        Me.tabObj.TabIndex = 23
        '
        'tab04
        '
        Me.tab04.Controls.Add(Me.txtc)
        Me.tab04.Controls.Add(Me.txtl)
        Me.tab04.Controls.Add(Me.txtst)
        Me.tab04.Controls.Add(Me.txtpostalCode)
        Me.tab04.Controls.Add(Me.txtdescription)
        Me.tab04.Controls.Add(Me.txtstreet)
        Me.tab04.Controls.Add(Me.Label6)
        Me.tab04.Controls.Add(Me.Label5)
        Me.tab04.Controls.Add(Me.Label4)
        Me.tab04.Controls.Add(Me.Label3)
        Me.tab04.Controls.Add(Me.Label2)
        Me.tab04.Controls.Add(Me.Label1)
        Me.tab04.Location = New System.Drawing.Point(4, 21)
        Me.tab04.Name = "tab04"
        Me.tab04.Padding = New System.Windows.Forms.Padding(3)
        Me.tab04.Size = New System.Drawing.Size(528, 327)
        Me.tab04.TabIndex = 3
        Me.tab04.Text = "プロパティ"
        Me.tab04.UseVisualStyleBackColor = True
        '
        'txtc
        '
        Me.txtc.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtc.Location = New System.Drawing.Point(81, 11)
        Me.txtc.Name = "txtc"
        Me.txtc.Size = New System.Drawing.Size(292, 19)
        Me.txtc.TabIndex = 1
        '
        'txtl
        '
        Me.txtl.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtl.Location = New System.Drawing.Point(81, 86)
        Me.txtl.Name = "txtl"
        Me.txtl.Size = New System.Drawing.Size(292, 19)
        Me.txtl.TabIndex = 4
        '
        'txtst
        '
        Me.txtst.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtst.Location = New System.Drawing.Point(81, 61)
        Me.txtst.Name = "txtst"
        Me.txtst.Size = New System.Drawing.Size(292, 19)
        Me.txtst.TabIndex = 3
        '
        'txtpostalCode
        '
        Me.txtpostalCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtpostalCode.Location = New System.Drawing.Point(81, 36)
        Me.txtpostalCode.Name = "txtpostalCode"
        Me.txtpostalCode.Size = New System.Drawing.Size(292, 19)
        Me.txtpostalCode.TabIndex = 2
        '
        'txtdescription
        '
        Me.txtdescription.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtdescription.Location = New System.Drawing.Point(81, 161)
        Me.txtdescription.Name = "txtdescription"
        Me.txtdescription.Size = New System.Drawing.Size(292, 19)
        Me.txtdescription.TabIndex = 6
        '
        'txtstreet
        '
        Me.txtstreet.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtstreet.Location = New System.Drawing.Point(81, 111)
        Me.txtstreet.Multiline = True
        Me.txtstreet.Name = "txtstreet"
        Me.txtstreet.Size = New System.Drawing.Size(292, 44)
        Me.txtstreet.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(40, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 14)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "説明"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(40, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 14)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "番地"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(16, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 14)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "市区町村"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(16, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 14)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "都道府県"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(16, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 14)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "郵便番号"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(22, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 14)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "国/地域"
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
        Me.lvPro.TabIndex = 7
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
        Me.clh0103.Width = 332
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(459, 406)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 26)
        Me.cmdClose.TabIndex = 9
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(368, 406)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(85, 26)
        Me.cmdUpdate.TabIndex = 8
        Me.cmdUpdate.Text = "更新"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 12)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "オブジェクトタイプ："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 29)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 12)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "AdsPath："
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
        'dlgUpdOu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(553, 438)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblClass)
        Me.Controls.Add(Me.lblAdsPath)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.tabObj)
        Me.Controls.Add(Me.cmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgUpdOu"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ou"
        Me.tabObj.ResumeLayout(False)
        Me.tab04.ResumeLayout(False)
        Me.tab04.PerformLayout()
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
    Friend WithEvents tab04 As System.Windows.Forms.TabPage
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtstreet As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtc As System.Windows.Forms.TextBox
    Friend WithEvents txtl As System.Windows.Forms.TextBox
    Friend WithEvents txtst As System.Windows.Forms.TextBox
    Friend WithEvents txtpostalCode As System.Windows.Forms.TextBox
    Friend WithEvents txtdescription As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents lblAdsPath As System.Windows.Forms.Label
End Class
