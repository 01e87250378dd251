<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgUpdUser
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
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txttitle = New System.Windows.Forms.TextBox
        Me.txtdepartment = New System.Windows.Forms.TextBox
        Me.txtcompany = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtphysicalDeliveryOfficeName = New System.Windows.Forms.TextBox
        Me.txtmail = New System.Windows.Forms.TextBox
        Me.txtdescription = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtsn = New System.Windows.Forms.TextBox
        Me.txtdisplayName = New System.Windows.Forms.TextBox
        Me.txtgivenName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.tab06 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txthomeDirectory2 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbhomeDrive = New System.Windows.Forms.ComboBox
        Me.rdoNetDrive = New System.Windows.Forms.RadioButton
        Me.rdoLocalDrive = New System.Windows.Forms.RadioButton
        Me.txthomeDirectory1 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtscriptPath = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtprofilePath = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dtpLimit = New System.Windows.Forms.DateTimePicker
        Me.rdoLimit = New System.Windows.Forms.RadioButton
        Me.rdoNone = New System.Windows.Forms.RadioButton
        Me.txtuserPrincipalName = New System.Windows.Forms.TextBox
        Me.txtsAMAccountName = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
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
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblClass = New System.Windows.Forms.Label
        Me.lblAdsPath = New System.Windows.Forms.Label
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.tabObj.SuspendLayout()
        Me.tab04.SuspendLayout()
        Me.tab06.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tab03.SuspendLayout()
        Me.tab01.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabObj
        '
        Me.tabObj.Controls.Add(Me.tab04)
        Me.tabObj.Controls.Add(Me.tab06)
        Me.tabObj.Controls.Add(Me.tab03)
        Me.tabObj.Controls.Add(Me.tab01)
        Me.tabObj.Location = New System.Drawing.Point(8, 48)
        Me.tabObj.Name = "tabObj"
        Me.tabObj.SelectedIndex = 0
        Me.tabObj.Size = New System.Drawing.Size(536, 352)
        Me.tabObj.TabIndex = 1
        '
        'tab04
        '
        Me.tab04.Controls.Add(Me.Label11)
        Me.tab04.Controls.Add(Me.Label10)
        Me.tab04.Controls.Add(Me.txttitle)
        Me.tab04.Controls.Add(Me.txtdepartment)
        Me.tab04.Controls.Add(Me.txtcompany)
        Me.tab04.Controls.Add(Me.Label9)
        Me.tab04.Controls.Add(Me.txtphysicalDeliveryOfficeName)
        Me.tab04.Controls.Add(Me.txtmail)
        Me.tab04.Controls.Add(Me.txtdescription)
        Me.tab04.Controls.Add(Me.Label6)
        Me.tab04.Controls.Add(Me.Label5)
        Me.tab04.Controls.Add(Me.txtsn)
        Me.tab04.Controls.Add(Me.txtdisplayName)
        Me.tab04.Controls.Add(Me.txtgivenName)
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
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(44, 234)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 14)
        Me.Label11.TabIndex = 67
        Me.Label11.Text = "役職"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(44, 209)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 14)
        Me.Label10.TabIndex = 66
        Me.Label10.Text = "部署"
        '
        'txttitle
        '
        Me.txttitle.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txttitle.Location = New System.Drawing.Point(81, 229)
        Me.txttitle.Name = "txttitle"
        Me.txttitle.Size = New System.Drawing.Size(292, 19)
        Me.txttitle.TabIndex = 10
        '
        'txtdepartment
        '
        Me.txtdepartment.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtdepartment.Location = New System.Drawing.Point(81, 204)
        Me.txtdepartment.Name = "txtdepartment"
        Me.txtdepartment.Size = New System.Drawing.Size(292, 19)
        Me.txtdepartment.TabIndex = 9
        '
        'txtcompany
        '
        Me.txtcompany.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtcompany.Location = New System.Drawing.Point(81, 179)
        Me.txtcompany.Name = "txtcompany"
        Me.txtcompany.Size = New System.Drawing.Size(292, 19)
        Me.txtcompany.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(32, 184)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 14)
        Me.Label9.TabIndex = 62
        Me.Label9.Text = "会社名"
        '
        'txtphysicalDeliveryOfficeName
        '
        Me.txtphysicalDeliveryOfficeName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtphysicalDeliveryOfficeName.Location = New System.Drawing.Point(81, 111)
        Me.txtphysicalDeliveryOfficeName.Name = "txtphysicalDeliveryOfficeName"
        Me.txtphysicalDeliveryOfficeName.Size = New System.Drawing.Size(292, 19)
        Me.txtphysicalDeliveryOfficeName.TabIndex = 6
        '
        'txtmail
        '
        Me.txtmail.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtmail.Location = New System.Drawing.Point(81, 136)
        Me.txtmail.Name = "txtmail"
        Me.txtmail.Size = New System.Drawing.Size(292, 19)
        Me.txtmail.TabIndex = 7
        '
        'txtdescription
        '
        Me.txtdescription.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtdescription.Location = New System.Drawing.Point(81, 86)
        Me.txtdescription.Name = "txtdescription"
        Me.txtdescription.Size = New System.Drawing.Size(292, 19)
        Me.txtdescription.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(16, 141)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 14)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "電子メール"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(32, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 14)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "事業所"
        '
        'txtsn
        '
        Me.txtsn.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtsn.Location = New System.Drawing.Point(81, 11)
        Me.txtsn.Name = "txtsn"
        Me.txtsn.Size = New System.Drawing.Size(292, 19)
        Me.txtsn.TabIndex = 2
        '
        'txtdisplayName
        '
        Me.txtdisplayName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtdisplayName.Location = New System.Drawing.Point(81, 61)
        Me.txtdisplayName.Name = "txtdisplayName"
        Me.txtdisplayName.Size = New System.Drawing.Size(292, 19)
        Me.txtdisplayName.TabIndex = 4
        '
        'txtgivenName
        '
        Me.txtgivenName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtgivenName.Location = New System.Drawing.Point(81, 36)
        Me.txtgivenName.Name = "txtgivenName"
        Me.txtgivenName.Size = New System.Drawing.Size(292, 19)
        Me.txtgivenName.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(44, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 14)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "説明"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(32, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 14)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "表示名"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(56, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 14)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "名"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(56, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 14)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "姓"
        '
        'tab06
        '
        Me.tab06.Controls.Add(Me.GroupBox3)
        Me.tab06.Controls.Add(Me.GroupBox2)
        Me.tab06.Controls.Add(Me.GroupBox1)
        Me.tab06.Controls.Add(Me.txtuserPrincipalName)
        Me.tab06.Controls.Add(Me.txtsAMAccountName)
        Me.tab06.Controls.Add(Me.Label19)
        Me.tab06.Controls.Add(Me.Label20)
        Me.tab06.Location = New System.Drawing.Point(4, 21)
        Me.tab06.Name = "tab06"
        Me.tab06.Padding = New System.Windows.Forms.Padding(3)
        Me.tab06.Size = New System.Drawing.Size(528, 327)
        Me.tab06.TabIndex = 4
        Me.tab06.Text = "アカウント"
        Me.tab06.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txthomeDirectory2)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.cmbhomeDrive)
        Me.GroupBox3.Controls.Add(Me.rdoNetDrive)
        Me.GroupBox3.Controls.Add(Me.rdoLocalDrive)
        Me.GroupBox3.Controls.Add(Me.txthomeDirectory1)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 228)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(492, 71)
        Me.GroupBox3.TabIndex = 93
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ホームフォルダ"
        '
        'txthomeDirectory2
        '
        Me.txthomeDirectory2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txthomeDirectory2.Location = New System.Drawing.Point(177, 43)
        Me.txthomeDirectory2.Name = "txthomeDirectory2"
        Me.txthomeDirectory2.Size = New System.Drawing.Size(292, 19)
        Me.txthomeDirectory2.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Location = New System.Drawing.Point(145, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 14)
        Me.Label12.TabIndex = 100
        Me.Label12.Text = "パス"
        '
        'cmbhomeDrive
        '
        Me.cmbhomeDrive.FormattingEnabled = True
        Me.cmbhomeDrive.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbhomeDrive.Location = New System.Drawing.Point(98, 42)
        Me.cmbhomeDrive.Name = "cmbhomeDrive"
        Me.cmbhomeDrive.Size = New System.Drawing.Size(41, 20)
        Me.cmbhomeDrive.TabIndex = 21
        '
        'rdoNetDrive
        '
        Me.rdoNetDrive.AutoSize = True
        Me.rdoNetDrive.Location = New System.Drawing.Point(10, 46)
        Me.rdoNetDrive.Name = "rdoNetDrive"
        Me.rdoNetDrive.Size = New System.Drawing.Size(82, 16)
        Me.rdoNetDrive.TabIndex = 20
        Me.rdoNetDrive.TabStop = True
        Me.rdoNetDrive.Text = "接続ドライブ"
        Me.rdoNetDrive.UseVisualStyleBackColor = True
        '
        'rdoLocalDrive
        '
        Me.rdoLocalDrive.AutoSize = True
        Me.rdoLocalDrive.Location = New System.Drawing.Point(10, 20)
        Me.rdoLocalDrive.Name = "rdoLocalDrive"
        Me.rdoLocalDrive.Size = New System.Drawing.Size(80, 16)
        Me.rdoLocalDrive.TabIndex = 18
        Me.rdoLocalDrive.TabStop = True
        Me.rdoLocalDrive.Text = "ローカルパス"
        Me.rdoLocalDrive.UseVisualStyleBackColor = True
        '
        'txthomeDirectory1
        '
        Me.txthomeDirectory1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txthomeDirectory1.Location = New System.Drawing.Point(98, 17)
        Me.txthomeDirectory1.Name = "txthomeDirectory1"
        Me.txthomeDirectory1.Size = New System.Drawing.Size(292, 19)
        Me.txthomeDirectory1.TabIndex = 19
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtscriptPath)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtprofilePath)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 151)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(492, 71)
        Me.GroupBox2.TabIndex = 92
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ユーザープロファイル"
        '
        'txtscriptPath
        '
        Me.txtscriptPath.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtscriptPath.Location = New System.Drawing.Point(94, 43)
        Me.txtscriptPath.Name = "txtscriptPath"
        Me.txtscriptPath.Size = New System.Drawing.Size(292, 19)
        Me.txtscriptPath.TabIndex = 17
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Location = New System.Drawing.Point(6, 46)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 14)
        Me.Label15.TabIndex = 94
        Me.Label15.Text = "ログオンスクリプト"
        '
        'txtprofilePath
        '
        Me.txtprofilePath.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtprofilePath.Location = New System.Drawing.Point(94, 18)
        Me.txtprofilePath.Name = "txtprofilePath"
        Me.txtprofilePath.Size = New System.Drawing.Size(292, 19)
        Me.txtprofilePath.TabIndex = 16
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Location = New System.Drawing.Point(12, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 14)
        Me.Label16.TabIndex = 92
        Me.Label16.Text = "プロファイルパス"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtpLimit)
        Me.GroupBox1.Controls.Add(Me.rdoLimit)
        Me.GroupBox1.Controls.Add(Me.rdoNone)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 101)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(254, 44)
        Me.GroupBox1.TabIndex = 86
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "アカウントの期限"
        '
        'dtpLimit
        '
        Me.dtpLimit.Location = New System.Drawing.Point(129, 17)
        Me.dtpLimit.Name = "dtpLimit"
        Me.dtpLimit.Size = New System.Drawing.Size(114, 19)
        Me.dtpLimit.TabIndex = 15
        '
        'rdoLimit
        '
        Me.rdoLimit.AutoSize = True
        Me.rdoLimit.Location = New System.Drawing.Point(52, 18)
        Me.rdoLimit.Name = "rdoLimit"
        Me.rdoLimit.Size = New System.Drawing.Size(71, 16)
        Me.rdoLimit.TabIndex = 14
        Me.rdoLimit.TabStop = True
        Me.rdoLimit.Text = "有効期限"
        Me.rdoLimit.UseVisualStyleBackColor = True
        '
        'rdoNone
        '
        Me.rdoNone.AutoSize = True
        Me.rdoNone.Location = New System.Drawing.Point(6, 18)
        Me.rdoNone.Name = "rdoNone"
        Me.rdoNone.Size = New System.Drawing.Size(42, 16)
        Me.rdoNone.TabIndex = 13
        Me.rdoNone.TabStop = True
        Me.rdoNone.Text = "なし"
        Me.rdoNone.UseVisualStyleBackColor = True
        '
        'txtuserPrincipalName
        '
        Me.txtuserPrincipalName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtuserPrincipalName.Location = New System.Drawing.Point(81, 33)
        Me.txtuserPrincipalName.Name = "txtuserPrincipalName"
        Me.txtuserPrincipalName.Size = New System.Drawing.Size(292, 19)
        Me.txtuserPrincipalName.TabIndex = 11
        '
        'txtsAMAccountName
        '
        Me.txtsAMAccountName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtsAMAccountName.Location = New System.Drawing.Point(81, 75)
        Me.txtsAMAccountName.Name = "txtsAMAccountName"
        Me.txtsAMAccountName.Size = New System.Drawing.Size(292, 19)
        Me.txtsAMAccountName.TabIndex = 12
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Location = New System.Drawing.Point(16, 58)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(207, 14)
        Me.Label19.TabIndex = 69
        Me.Label19.Text = "ユーザー　ログオン名（Windows2000以前）"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.Location = New System.Drawing.Point(16, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(103, 14)
        Me.Label20.TabIndex = 68
        Me.Label20.Text = "ユーザー　ログオン名"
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
        Me.cmdGroupAdd.TabIndex = 25
        Me.cmdGroupAdd.Text = "追加"
        Me.cmdGroupAdd.UseVisualStyleBackColor = True
        '
        'cmdGroupRemove
        '
        Me.cmdGroupRemove.Location = New System.Drawing.Point(437, 295)
        Me.cmdGroupRemove.Name = "cmdGroupRemove"
        Me.cmdGroupRemove.Size = New System.Drawing.Size(85, 26)
        Me.cmdGroupRemove.TabIndex = 26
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
        Me.lvGroup.TabIndex = 24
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
        Me.lvPro.TabIndex = 25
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
        Me.clh0103.Width = 331
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(459, 406)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(85, 26)
        Me.cmdEnd.TabIndex = 28
        Me.cmdEnd.Text = "閉じる"
        Me.cmdEnd.UseVisualStyleBackColor = True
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
        Me.cmdUpdate.TabIndex = 27
        Me.cmdUpdate.Text = "更新"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'dlgUpdUser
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
        Me.Controls.Add(Me.cmdEnd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgUpdUser"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User"
        Me.tabObj.ResumeLayout(False)
        Me.tab04.ResumeLayout(False)
        Me.tab04.PerformLayout()
        Me.tab06.ResumeLayout(False)
        Me.tab06.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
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
    Friend WithEvents tab03 As System.Windows.Forms.TabPage
    Friend WithEvents tab04 As System.Windows.Forms.TabPage
    Friend WithEvents tab06 As System.Windows.Forms.TabPage
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents lblAdsPath As System.Windows.Forms.Label
    Friend WithEvents txtsn As System.Windows.Forms.TextBox
    Friend WithEvents txtdisplayName As System.Windows.Forms.TextBox
    Friend WithEvents txtgivenName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdGroupAdd As System.Windows.Forms.Button
    Friend WithEvents cmdGroupRemove As System.Windows.Forms.Button
    Friend WithEvents lvGroup As System.Windows.Forms.ListView
    Friend WithEvents clh0301 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clh0302 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clh0303 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clh0304 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtphysicalDeliveryOfficeName As System.Windows.Forms.TextBox
    Friend WithEvents txtmail As System.Windows.Forms.TextBox
    Friend WithEvents txtdescription As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txttitle As System.Windows.Forms.TextBox
    Friend WithEvents txtdepartment As System.Windows.Forms.TextBox
    Friend WithEvents txtcompany As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtuserPrincipalName As System.Windows.Forms.TextBox
    Friend WithEvents txtsAMAccountName As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpLimit As System.Windows.Forms.DateTimePicker
    Friend WithEvents rdoLimit As System.Windows.Forms.RadioButton
    Friend WithEvents rdoNone As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtprofilePath As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbhomeDrive As System.Windows.Forms.ComboBox
    Friend WithEvents rdoNetDrive As System.Windows.Forms.RadioButton
    Friend WithEvents rdoLocalDrive As System.Windows.Forms.RadioButton
    Friend WithEvents txthomeDirectory1 As System.Windows.Forms.TextBox
    Friend WithEvents txtscriptPath As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txthomeDirectory2 As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
End Class
