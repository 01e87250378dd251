<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgVersion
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
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblUser_id = New System.Windows.Forms.Label
        Me.lblKey = New System.Windows.Forms.Label
        Me.txtUser_id = New System.Windows.Forms.TextBox
        Me.txtKey = New System.Windows.Forms.TextBox
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(12, 12)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(0, 12)
        Me.lblVersion.TabIndex = 0
        '
        'lblUser_id
        '
        Me.lblUser_id.AutoSize = True
        Me.lblUser_id.Location = New System.Drawing.Point(12, 42)
        Me.lblUser_id.Name = "lblUser_id"
        Me.lblUser_id.Size = New System.Drawing.Size(57, 12)
        Me.lblUser_id.TabIndex = 1
        Me.lblUser_id.Text = "ユーザーID"
        '
        'lblKey
        '
        Me.lblKey.AutoSize = True
        Me.lblKey.Location = New System.Drawing.Point(12, 67)
        Me.lblKey.Name = "lblKey"
        Me.lblKey.Size = New System.Drawing.Size(21, 12)
        Me.lblKey.TabIndex = 3
        Me.lblKey.Text = "キー"
        '
        'txtUser_id
        '
        Me.txtUser_id.Location = New System.Drawing.Point(80, 39)
        Me.txtUser_id.Name = "txtUser_id"
        Me.txtUser_id.Size = New System.Drawing.Size(290, 19)
        Me.txtUser_id.TabIndex = 2
        '
        'txtKey
        '
        Me.txtKey.Location = New System.Drawing.Point(80, 64)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(290, 19)
        Me.txtKey.TabIndex = 4
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(194, 95)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(85, 26)
        Me.cmdUpdate.TabIndex = 5
        Me.cmdUpdate.Text = "登録"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(285, 95)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(85, 26)
        Me.cmdEnd.TabIndex = 6
        Me.cmdEnd.Text = "閉じる"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'dlgVersion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(382, 131)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.txtKey)
        Me.Controls.Add(Me.txtUser_id)
        Me.Controls.Add(Me.lblKey)
        Me.Controls.Add(Me.lblUser_id)
        Me.Controls.Add(Me.lblVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgVersion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "バージョン・キー入力"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblUser_id As System.Windows.Forms.Label
    Friend WithEvents lblKey As System.Windows.Forms.Label
    Friend WithEvents txtUser_id As System.Windows.Forms.TextBox
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
End Class
