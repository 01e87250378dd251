<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.deObj = New System.DirectoryServices.DirectoryEntry
        Me.dsObj = New System.DirectoryServices.DirectorySearcher
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.txtDomain = New System.Windows.Forms.TextBox
        Me.txtAccount = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.tvObj = New System.Windows.Forms.TreeView
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmInput = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOutPut = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmObject = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmAddOu = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmAddGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmAddUser = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmMove = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmEnable = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDisable = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmPwdReset = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmAccountUnlock = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmProperty = New System.Windows.Forms.ToolStripMenuItem
        Me.lvObj = New System.Windows.Forms.ListView
        Me.ch01 = New System.Windows.Forms.ColumnHeader
        Me.ch02 = New System.Windows.Forms.ColumnHeader
        Me.ch03 = New System.Windows.Forms.ColumnHeader
        Me.ch04 = New System.Windows.Forms.ColumnHeader
        Me.cmdConect = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.mnsMenu = New System.Windows.Forms.MenuStrip
        Me.tsmHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.tsiHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsiVarsion = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.cmsMenu.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnsMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(5, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(63, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(74, 32)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(65, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(145, 32)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(65, 23)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(216, 32)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(63, 23)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'dsObj
        '
        Me.dsObj.ClientTimeout = System.TimeSpan.Parse("-00:00:01")
        Me.dsObj.ServerPageTimeLimit = System.TimeSpan.Parse("-00:00:01")
        Me.dsObj.ServerTimeLimit = System.TimeSpan.Parse("-00:00:01")
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(5, 88)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(140, 40)
        Me.ListBox1.TabIndex = 4
        Me.ListBox1.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(285, 32)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(63, 23)
        Me.Button5.TabIndex = 9
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'txtDomain
        '
        Me.txtDomain.Location = New System.Drawing.Point(582, 32)
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(165, 19)
        Me.txtDomain.TabIndex = 1
        Me.txtDomain.Text = "localdomain.com"
        '
        'txtAccount
        '
        Me.txtAccount.Location = New System.Drawing.Point(582, 57)
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(165, 19)
        Me.txtAccount.TabIndex = 2
        Me.txtAccount.Text = "administrator"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(582, 82)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(165, 19)
        Me.txtPassword.TabIndex = 3
        Me.txtPassword.Text = "<password>"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(354, 32)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(63, 23)
        Me.Button6.TabIndex = 13
        Me.Button6.Text = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(5, 133)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tvObj)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lvObj)
        Me.SplitContainer1.Size = New System.Drawing.Size(836, 443)
        Me.SplitContainer1.SplitterDistance = 278
        Me.SplitContainer1.TabIndex = 14
        '
        'tvObj
        '
        Me.tvObj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tvObj.ContextMenuStrip = Me.cmsMenu
        Me.tvObj.Location = New System.Drawing.Point(0, 0)
        Me.tvObj.Name = "tvObj"
        Me.tvObj.Size = New System.Drawing.Size(279, 440)
        Me.tvObj.TabIndex = 7
        '
        'cmsMenu
        '
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmInput, Me.tsmOutPut, Me.ToolStripSeparator1, Me.tsmObject, Me.ToolStripSeparator2, Me.tsmMove, Me.tsmDelete, Me.ToolStripSeparator3, Me.tsmEnable, Me.tsmDisable, Me.tsmPwdReset, Me.tsmAccountUnlock, Me.ToolStripSeparator4, Me.tsmProperty})
        Me.cmsMenu.Name = "cmsMenu"
        Me.cmsMenu.Size = New System.Drawing.Size(204, 248)
        '
        'tsmInput
        '
        Me.tsmInput.Name = "tsmInput"
        Me.tsmInput.Size = New System.Drawing.Size(203, 22)
        Me.tsmInput.Text = "一覧取込"
        Me.tsmInput.Visible = False
        '
        'tsmOutPut
        '
        Me.tsmOutPut.Name = "tsmOutPut"
        Me.tsmOutPut.Size = New System.Drawing.Size(203, 22)
        Me.tsmOutPut.Text = "一覧出力"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(200, 6)
        '
        'tsmObject
        '
        Me.tsmObject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAddOu, Me.tsmAddGroup, Me.tsmAddUser})
        Me.tsmObject.Name = "tsmObject"
        Me.tsmObject.Size = New System.Drawing.Size(203, 22)
        Me.tsmObject.Text = "オブジェクトの登録"
        '
        'tsmAddOu
        '
        Me.tsmAddOu.Name = "tsmAddOu"
        Me.tsmAddOu.Size = New System.Drawing.Size(147, 22)
        Me.tsmAddOu.Text = "組織単位(OU)"
        '
        'tsmAddGroup
        '
        Me.tsmAddGroup.Name = "tsmAddGroup"
        Me.tsmAddGroup.Size = New System.Drawing.Size(147, 22)
        Me.tsmAddGroup.Text = "グループ"
        '
        'tsmAddUser
        '
        Me.tsmAddUser.Name = "tsmAddUser"
        Me.tsmAddUser.Size = New System.Drawing.Size(147, 22)
        Me.tsmAddUser.Text = "ユーザー"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(200, 6)
        '
        'tsmMove
        '
        Me.tsmMove.Name = "tsmMove"
        Me.tsmMove.Size = New System.Drawing.Size(203, 22)
        Me.tsmMove.Text = "移動"
        '
        'tsmDelete
        '
        Me.tsmDelete.Name = "tsmDelete"
        Me.tsmDelete.Size = New System.Drawing.Size(203, 22)
        Me.tsmDelete.Text = "削除"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(200, 6)
        '
        'tsmEnable
        '
        Me.tsmEnable.Name = "tsmEnable"
        Me.tsmEnable.Size = New System.Drawing.Size(203, 22)
        Me.tsmEnable.Text = "アカウントを有効にする"
        '
        'tsmDisable
        '
        Me.tsmDisable.Name = "tsmDisable"
        Me.tsmDisable.Size = New System.Drawing.Size(203, 22)
        Me.tsmDisable.Text = "アカウントを無効にする"
        '
        'tsmPwdReset
        '
        Me.tsmPwdReset.Name = "tsmPwdReset"
        Me.tsmPwdReset.Size = New System.Drawing.Size(203, 22)
        Me.tsmPwdReset.Text = "パスワードのリセット"
        '
        'tsmAccountUnlock
        '
        Me.tsmAccountUnlock.Name = "tsmAccountUnlock"
        Me.tsmAccountUnlock.Size = New System.Drawing.Size(203, 22)
        Me.tsmAccountUnlock.Text = "アカウントロックアウトの解除"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(200, 6)
        '
        'tsmProperty
        '
        Me.tsmProperty.Name = "tsmProperty"
        Me.tsmProperty.Size = New System.Drawing.Size(203, 22)
        Me.tsmProperty.Text = "プロパティ"
        '
        'lvObj
        '
        Me.lvObj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvObj.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ch01, Me.ch02, Me.ch03, Me.ch04})
        Me.lvObj.ContextMenuStrip = Me.cmsMenu
        Me.lvObj.FullRowSelect = True
        Me.lvObj.GridLines = True
        Me.lvObj.Location = New System.Drawing.Point(2, 0)
        Me.lvObj.MultiSelect = False
        Me.lvObj.Name = "lvObj"
        Me.lvObj.Size = New System.Drawing.Size(549, 440)
        Me.lvObj.TabIndex = 8
        Me.lvObj.UseCompatibleStateImageBehavior = False
        Me.lvObj.View = System.Windows.Forms.View.Details
        '
        'ch01
        '
        Me.ch01.Text = "No"
        Me.ch01.Width = 52
        '
        'ch02
        '
        Me.ch02.Text = "Class"
        Me.ch02.Width = 104
        '
        'ch03
        '
        Me.ch03.Text = "Name"
        Me.ch03.Width = 167
        '
        'ch04
        '
        Me.ch04.Text = "AdsPath"
        Me.ch04.Width = 204
        '
        'cmdConect
        '
        Me.cmdConect.Location = New System.Drawing.Point(753, 32)
        Me.cmdConect.Name = "cmdConect"
        Me.cmdConect.Size = New System.Drawing.Size(85, 26)
        Me.cmdConect.TabIndex = 4
        Me.cmdConect.Text = "接続"
        Me.cmdConect.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(753, 64)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 27)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "切断"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(753, 97)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(85, 26)
        Me.cmdEnd.TabIndex = 6
        Me.cmdEnd.Text = "終了"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(5, 61)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(63, 23)
        Me.Button7.TabIndex = 18
        Me.Button7.Text = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(535, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "domain"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(549, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 12)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "user"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(523, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "password"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(74, 61)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(63, 23)
        Me.Button8.TabIndex = 23
        Me.Button8.Text = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(151, 88)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(216, 19)
        Me.TextBox1.TabIndex = 25
        Me.TextBox1.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(151, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(397, 19)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "すべての操作のログが残るように（更新系→操作系）"
        Me.Label4.Visible = False
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(145, 61)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(63, 23)
        Me.Button9.TabIndex = 27
        Me.Button9.Text = "Button9"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 32)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(160, 53)
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        '
        'mnsMenu
        '
        Me.mnsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmHelp})
        Me.mnsMenu.Location = New System.Drawing.Point(0, 0)
        Me.mnsMenu.Name = "mnsMenu"
        Me.mnsMenu.Size = New System.Drawing.Size(844, 24)
        Me.mnsMenu.TabIndex = 29
        Me.mnsMenu.Text = "MenuStrip1"
        '
        'tsmHelp
        '
        Me.tsmHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsiHelp, Me.ToolStripSeparator5, Me.tsiVarsion})
        Me.tsmHelp.Name = "tsmHelp"
        Me.tsmHelp.Size = New System.Drawing.Size(46, 20)
        Me.tsmHelp.Text = "ヘルプ"
        '
        'tsiHelp
        '
        Me.tsiHelp.Name = "tsiHelp"
        Me.tsiHelp.Size = New System.Drawing.Size(170, 22)
        Me.tsiHelp.Text = "ヘルプ"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(167, 6)
        '
        'tsiVarsion
        '
        Me.tsiVarsion.Name = "tsiVarsion"
        Me.tsiVarsion.Size = New System.Drawing.Size(170, 22)
        Me.tsiVarsion.Text = "バージョン・キー入力"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(844, 580)
        Me.Controls.Add(Me.mnsMenu)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdConect)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtAccount)
        Me.Controls.Add(Me.txtDomain)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBox1)
        Me.MainMenuStrip = Me.mnsMenu
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ActiveDirectory管理"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.cmsMenu.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnsMenu.ResumeLayout(False)
        Me.mnsMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents deObj As System.DirectoryServices.DirectoryEntry
    Friend WithEvents dsObj As System.DirectoryServices.DirectorySearcher
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents txtDomain As System.Windows.Forms.TextBox
    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents tvObj As System.Windows.Forms.TreeView
    Friend WithEvents lvObj As System.Windows.Forms.ListView
    Friend WithEvents ch01 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ch02 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ch03 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdConect As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ch04 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents cmsMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmObject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAddOu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAddGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAddUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmProperty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmInput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOutPut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents tsmMove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDisable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPwdReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAccountUnlock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tsmEnable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents mnsMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsiHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsiVarsion As System.Windows.Forms.ToolStripMenuItem

End Class
