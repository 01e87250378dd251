<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDetail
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
        Me.clh0101 = New System.Windows.Forms.ColumnHeader
        Me.clh0102 = New System.Windows.Forms.ColumnHeader
        Me.clh0103 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.lblClass = New System.Windows.Forms.Label
        Me.tabObj = New System.Windows.Forms.TabControl
        Me.tab01 = New System.Windows.Forms.TabPage
        Me.lvPro = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.tab02 = New System.Windows.Forms.TabPage
        Me.lvMember = New System.Windows.Forms.ListView
        Me.clh0201 = New System.Windows.Forms.ColumnHeader
        Me.clh0202 = New System.Windows.Forms.ColumnHeader
        Me.clh0203 = New System.Windows.Forms.ColumnHeader
        Me.clh0204 = New System.Windows.Forms.ColumnHeader
        Me.tab03 = New System.Windows.Forms.TabPage
        Me.lvGroup = New System.Windows.Forms.ListView
        Me.clh0301 = New System.Windows.Forms.ColumnHeader
        Me.clh0302 = New System.Windows.Forms.ColumnHeader
        Me.clh0303 = New System.Windows.Forms.ColumnHeader
        Me.clh0304 = New System.Windows.Forms.ColumnHeader
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.lblAdsPath = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.tabObj.SuspendLayout()
        Me.tab01.SuspendLayout()
        Me.tab02.SuspendLayout()
        Me.tab03.SuspendLayout()
        Me.SuspendLayout()
        '
        'clh0101
        '
        Me.clh0101.DisplayIndex = 0
        Me.clh0101.Text = "No"
        Me.clh0101.Width = 30
        '
        'clh0102
        '
        Me.clh0102.DisplayIndex = 1
        Me.clh0102.Text = "プロパティ名"
        Me.clh0102.Width = 132
        '
        'clh0103
        '
        Me.clh0103.DisplayIndex = 2
        Me.clh0103.Text = "値..."
        Me.clh0103.Width = 341
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.DisplayIndex = 0
        Me.ColumnHeader1.Text = "No"
        Me.ColumnHeader1.Width = 30
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.DisplayIndex = 1
        Me.ColumnHeader2.Text = "プロパティ名"
        Me.ColumnHeader2.Width = 132
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.DisplayIndex = 2
        Me.ColumnHeader3.Text = "値..."
        Me.ColumnHeader3.Width = 341
        '
        'lblClass
        '
        Me.lblClass.AutoSize = True
        Me.lblClass.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblClass.Location = New System.Drawing.Point(96, 9)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(36, 14)
        Me.lblClass.TabIndex = 28
        Me.lblClass.Text = "LDAP"
        '
        'tabObj
        '
        Me.tabObj.Controls.Add(Me.tab01)
        Me.tabObj.Controls.Add(Me.tab02)
        Me.tabObj.Controls.Add(Me.tab03)
        Me.tabObj.Location = New System.Drawing.Point(8, 48)
        Me.tabObj.Name = "tabObj"
        Me.tabObj.SelectedIndex = 0
        Me.tabObj.Size = New System.Drawing.Size(536, 352)
        Me.tabObj.TabIndex = 27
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
        Me.lvPro.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvPro.FullRowSelect = True
        Me.lvPro.GridLines = True
        Me.lvPro.Location = New System.Drawing.Point(3, 6)
        Me.lvPro.MultiSelect = False
        Me.lvPro.Name = "lvPro"
        Me.lvPro.Size = New System.Drawing.Size(519, 315)
        Me.lvPro.TabIndex = 2
        Me.lvPro.UseCompatibleStateImageBehavior = False
        Me.lvPro.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "No"
        Me.ColumnHeader4.Width = 30
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "プロパティ名"
        Me.ColumnHeader5.Width = 132
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "値..."
        Me.ColumnHeader6.Width = 334
        '
        'tab02
        '
        Me.tab02.Controls.Add(Me.lvMember)
        Me.tab02.Location = New System.Drawing.Point(4, 21)
        Me.tab02.Name = "tab02"
        Me.tab02.Padding = New System.Windows.Forms.Padding(3)
        Me.tab02.Size = New System.Drawing.Size(528, 327)
        Me.tab02.TabIndex = 1
        Me.tab02.Text = "メンバ"
        Me.tab02.UseVisualStyleBackColor = True
        '
        'lvMember
        '
        Me.lvMember.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clh0201, Me.clh0202, Me.clh0203, Me.clh0204})
        Me.lvMember.FullRowSelect = True
        Me.lvMember.GridLines = True
        Me.lvMember.Location = New System.Drawing.Point(3, 6)
        Me.lvMember.MultiSelect = False
        Me.lvMember.Name = "lvMember"
        Me.lvMember.Size = New System.Drawing.Size(519, 315)
        Me.lvMember.TabIndex = 3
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
        Me.clh0204.Width = 237
        '
        'tab03
        '
        Me.tab03.Controls.Add(Me.lvGroup)
        Me.tab03.Location = New System.Drawing.Point(4, 21)
        Me.tab03.Name = "tab03"
        Me.tab03.Padding = New System.Windows.Forms.Padding(3)
        Me.tab03.Size = New System.Drawing.Size(528, 327)
        Me.tab03.TabIndex = 2
        Me.tab03.Text = "所属するグループ"
        Me.tab03.UseVisualStyleBackColor = True
        '
        'lvGroup
        '
        Me.lvGroup.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clh0301, Me.clh0302, Me.clh0303, Me.clh0304})
        Me.lvGroup.FullRowSelect = True
        Me.lvGroup.GridLines = True
        Me.lvGroup.Location = New System.Drawing.Point(3, 6)
        Me.lvGroup.MultiSelect = False
        Me.lvGroup.Name = "lvGroup"
        Me.lvGroup.Size = New System.Drawing.Size(519, 315)
        Me.lvGroup.TabIndex = 4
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
        Me.clh0304.Width = 238
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(459, 406)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(85, 26)
        Me.cmdEnd.TabIndex = 26
        Me.cmdEnd.Text = "閉じる"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'lblAdsPath
        '
        Me.lblAdsPath.AutoSize = True
        Me.lblAdsPath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAdsPath.Location = New System.Drawing.Point(96, 29)
        Me.lblAdsPath.Name = "lblAdsPath"
        Me.lblAdsPath.Size = New System.Drawing.Size(36, 14)
        Me.lblAdsPath.TabIndex = 25
        Me.lblAdsPath.Text = "LDAP"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 12)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "オブジェクトタイプ："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 12)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "AdsPath："
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(8, 407)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(445, 19)
        Me.TextBox1.TabIndex = 31
        Me.TextBox1.Visible = False
        '
        'dlgDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(553, 438)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblClass)
        Me.Controls.Add(Me.tabObj)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.lblAdsPath)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Detail"
        Me.tabObj.ResumeLayout(False)
        Me.tab01.ResumeLayout(False)
        Me.tab02.ResumeLayout(False)
        Me.tab03.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents clh0101 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clh0102 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clh0103 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents tabObj As System.Windows.Forms.TabControl
    Friend WithEvents tab01 As System.Windows.Forms.TabPage
    Friend WithEvents lvPro As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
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
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents lblAdsPath As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
