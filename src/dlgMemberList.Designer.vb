<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgMemberList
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
        Me.lvMember = New System.Windows.Forms.ListView
        Me.clh0201 = New System.Windows.Forms.ColumnHeader
        Me.clh0202 = New System.Windows.Forms.ColumnHeader
        Me.clh0203 = New System.Windows.Forms.ColumnHeader
        Me.clh0204 = New System.Windows.Forms.ColumnHeader
        Me.cmdSelect = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lvMember
        '
        Me.lvMember.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clh0201, Me.clh0202, Me.clh0203, Me.clh0204})
        Me.lvMember.FullRowSelect = True
        Me.lvMember.GridLines = True
        Me.lvMember.Location = New System.Drawing.Point(12, 12)
        Me.lvMember.Name = "lvMember"
        Me.lvMember.Size = New System.Drawing.Size(519, 283)
        Me.lvMember.TabIndex = 4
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
        Me.clh0204.Width = 236
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(355, 301)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(85, 26)
        Me.cmdSelect.TabIndex = 27
        Me.cmdSelect.Text = "選択"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(446, 301)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 26)
        Me.cmdClose.TabIndex = 26
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'dlgMemberList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(543, 338)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lvMember)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgMemberList"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MemberList"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvMember As System.Windows.Forms.ListView
    Friend WithEvents clh0201 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clh0202 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clh0203 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clh0204 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
