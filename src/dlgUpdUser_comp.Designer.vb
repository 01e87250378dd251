<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgUpdUser_comp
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
        Me.rdoLocal = New System.Windows.Forms.RadioButton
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
        Me.tab07 = New System.Windows.Forms.TabPage
        Me.chkLOCKOUT = New System.Windows.Forms.CheckBox
        Me.grbuserAccountControl = New System.Windows.Forms.GroupBox
        Me.chkDONT_REQ_PREAUTH = New System.Windows.Forms.CheckBox
        Me.chkUSE_DES_KEY_ONLY = New System.Windows.Forms.CheckBox
        Me.chkNOT_DELEGATED = New System.Windows.Forms.CheckBox
        Me.chkTRUSTED_FOR_DELEGATION = New System.Windows.Forms.CheckBox
        Me.chkSMARTCARD_REQUIRED = New System.Windows.Forms.CheckBox
        Me.chkACCOUNTDISABLE = New System.Windows.Forms.CheckBox
        Me.chkENCRYPTED_TEXT_PWD_ALLOWED = New System.Windows.Forms.CheckBox
        Me.chkDONT_EXPIRE_PASSWORD = New System.Windows.Forms.CheckBox
        Me.chkPASSWD_CANT_CHANGE = New System.Windows.Forms.CheckBox
        Me.chkPASSWD_NOTREQD = New System.Windows.Forms.CheckBox
        Me.tab01 = New System.Windows.Forms.TabPage
        Me.lvPro = New System.Windows.Forms.ListView
        Me.clh0101 = New System.Windows.Forms.ColumnHeader
        Me.clh0102 = New System.Windows.Forms.ColumnHeader
        Me.clh0103 = New System.Windows.Forms.ColumnHeader
        Me.tab03 = New System.Windows.Forms.TabPage
        Me.cmdGroupAdd = New System.Windows.Forms.Button
        Me.cmdGroupRemove = New System.Windows.Forms.Button
        Me.lvGroup = New System.Windows.Forms.ListView
        Me.clh0301 = New System.Windows.Forms.ColumnHeader
        Me.clh0302 = New System.Windows.Forms.ColumnHeader
        Me.clh0303 = New System.Windows.Forms.ColumnHeader
        Me.clh0304 = New System.Windows.Forms.ColumnHeader
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblClass = New System.Windows.Forms.Label
        Me.lblAdsPath = New System.Windows.Forms.Label
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.tabObj.SuspendLayout()
        Me.tab04.SuspendLayout()
        Me.tab06.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tab07.SuspendLayout()
        Me.grbuserAccountControl.SuspendLayout()
        Me.tab01.SuspendLayout()
        Me.tab03.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabObj
        '
        Me.tabObj.Controls.Add(Me.tab04)
        Me.tabObj.Controls.Add(Me.tab06)
        Me.tabObj.Controls.Add(Me.tab07)
        Me.tabObj.Controls.Add(Me.tab01)
        Me.tabObj.Controls.Add(Me.tab03)
        Me.tabObj.Location = New System.Drawing.Point(8, 48)
        Me.tabObj.Name = "tabObj"
        Me.tabObj.SelectedIndex = 0
        Me.tabObj.Size = New System.Drawing.Size(536, 352)
        Me.tabObj.TabIndex = 23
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
        Me.txttitle.Location = New System.Drawing.Point(81, 229)
        Me.txttitle.Name = "txttitle"
        Me.txttitle.Size = New System.Drawing.Size(292, 19)
        Me.txttitle.TabIndex = 65
        '
        'txtdepartment
        '
        Me.txtdepartment.Location = New System.Drawing.Point(81, 204)
        Me.txtdepartment.Name = "txtdepartment"
        Me.txtdepartment.Size = New System.Drawing.Size(292, 19)
        Me.txtdepartment.TabIndex = 64
        '
        'txtcompany
        '
        Me.txtcompany.Location = New System.Drawing.Point(81, 179)
        Me.txtcompany.Name = "txtcompany"
        Me.txtcompany.Size = New System.Drawing.Size(292, 19)
        Me.txtcompany.TabIndex = 63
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
        Me.txtphysicalDeliveryOfficeName.Location = New System.Drawing.Point(81, 111)
        Me.txtphysicalDeliveryOfficeName.Name = "txtphysicalDeliveryOfficeName"
        Me.txtphysicalDeliveryOfficeName.Size = New System.Drawing.Size(292, 19)
        Me.txtphysicalDeliveryOfficeName.TabIndex = 61
        '
        'txtmail
        '
        Me.txtmail.Location = New System.Drawing.Point(81, 136)
        Me.txtmail.Name = "txtmail"
        Me.txtmail.Size = New System.Drawing.Size(292, 19)
        Me.txtmail.TabIndex = 60
        '
        'txtdescription
        '
        Me.txtdescription.Location = New System.Drawing.Point(81, 86)
        Me.txtdescription.Name = "txtdescription"
        Me.txtdescription.Size = New System.Drawing.Size(292, 19)
        Me.txtdescription.TabIndex = 59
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
        Me.txtsn.Location = New System.Drawing.Point(81, 11)
        Me.txtsn.Name = "txtsn"
        Me.txtsn.Size = New System.Drawing.Size(292, 19)
        Me.txtsn.TabIndex = 56
        '
        'txtdisplayName
        '
        Me.txtdisplayName.Location = New System.Drawing.Point(81, 61)
        Me.txtdisplayName.Name = "txtdisplayName"
        Me.txtdisplayName.Size = New System.Drawing.Size(292, 19)
        Me.txtdisplayName.TabIndex = 55
        '
        'txtgivenName
        '
        Me.txtgivenName.Location = New System.Drawing.Point(81, 36)
        Me.txtgivenName.Name = "txtgivenName"
        Me.txtgivenName.Size = New System.Drawing.Size(292, 19)
        Me.txtgivenName.TabIndex = 54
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
        Me.GroupBox3.Controls.Add(Me.rdoLocal)
        Me.GroupBox3.Controls.Add(Me.txthomeDirectory1)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 228)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(492, 71)
        Me.GroupBox3.TabIndex = 93
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ユーザープロファイル"
        '
        'txthomeDirectory2
        '
        Me.txthomeDirectory2.Location = New System.Drawing.Point(177, 43)
        Me.txthomeDirectory2.Name = "txthomeDirectory2"
        Me.txthomeDirectory2.Size = New System.Drawing.Size(292, 19)
        Me.txthomeDirectory2.TabIndex = 101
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
        Me.cmbhomeDrive.Location = New System.Drawing.Point(98, 42)
        Me.cmbhomeDrive.Name = "cmbhomeDrive"
        Me.cmbhomeDrive.Size = New System.Drawing.Size(41, 20)
        Me.cmbhomeDrive.TabIndex = 99
        '
        'rdoNetDrive
        '
        Me.rdoNetDrive.AutoSize = True
        Me.rdoNetDrive.Location = New System.Drawing.Point(10, 46)
        Me.rdoNetDrive.Name = "rdoNetDrive"
        Me.rdoNetDrive.Size = New System.Drawing.Size(82, 16)
        Me.rdoNetDrive.TabIndex = 98
        Me.rdoNetDrive.TabStop = True
        Me.rdoNetDrive.Text = "接続ドライブ"
        Me.rdoNetDrive.UseVisualStyleBackColor = True
        '
        'rdoLocal
        '
        Me.rdoLocal.AutoSize = True
        Me.rdoLocal.Location = New System.Drawing.Point(10, 20)
        Me.rdoLocal.Name = "rdoLocal"
        Me.rdoLocal.Size = New System.Drawing.Size(80, 16)
        Me.rdoLocal.TabIndex = 96
        Me.rdoLocal.TabStop = True
        Me.rdoLocal.Text = "ローカルパス"
        Me.rdoLocal.UseVisualStyleBackColor = True
        '
        'txthomeDirectory1
        '
        Me.txthomeDirectory1.Location = New System.Drawing.Point(98, 17)
        Me.txthomeDirectory1.Name = "txthomeDirectory1"
        Me.txthomeDirectory1.Size = New System.Drawing.Size(292, 19)
        Me.txthomeDirectory1.TabIndex = 93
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
        Me.txtscriptPath.Location = New System.Drawing.Point(94, 43)
        Me.txtscriptPath.Name = "txtscriptPath"
        Me.txtscriptPath.Size = New System.Drawing.Size(292, 19)
        Me.txtscriptPath.TabIndex = 95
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
        Me.txtprofilePath.Location = New System.Drawing.Point(94, 18)
        Me.txtprofilePath.Name = "txtprofilePath"
        Me.txtprofilePath.Size = New System.Drawing.Size(292, 19)
        Me.txtprofilePath.TabIndex = 93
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
        Me.dtpLimit.TabIndex = 90
        '
        'rdoLimit
        '
        Me.rdoLimit.AutoSize = True
        Me.rdoLimit.Location = New System.Drawing.Point(52, 18)
        Me.rdoLimit.Name = "rdoLimit"
        Me.rdoLimit.Size = New System.Drawing.Size(71, 16)
        Me.rdoLimit.TabIndex = 2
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
        Me.rdoNone.TabIndex = 1
        Me.rdoNone.TabStop = True
        Me.rdoNone.Text = "なし"
        Me.rdoNone.UseVisualStyleBackColor = True
        '
        'txtuserPrincipalName
        '
        Me.txtuserPrincipalName.Location = New System.Drawing.Point(81, 33)
        Me.txtuserPrincipalName.Name = "txtuserPrincipalName"
        Me.txtuserPrincipalName.Size = New System.Drawing.Size(292, 19)
        Me.txtuserPrincipalName.TabIndex = 74
        '
        'txtsAMAccountName
        '
        Me.txtsAMAccountName.Location = New System.Drawing.Point(81, 75)
        Me.txtsAMAccountName.Name = "txtsAMAccountName"
        Me.txtsAMAccountName.Size = New System.Drawing.Size(292, 19)
        Me.txtsAMAccountName.TabIndex = 72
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
        'tab07
        '
        Me.tab07.Controls.Add(Me.chkLOCKOUT)
        Me.tab07.Controls.Add(Me.grbuserAccountControl)
        Me.tab07.Location = New System.Drawing.Point(4, 21)
        Me.tab07.Name = "tab07"
        Me.tab07.Padding = New System.Windows.Forms.Padding(3)
        Me.tab07.Size = New System.Drawing.Size(528, 327)
        Me.tab07.TabIndex = 5
        Me.tab07.Text = "アカウントオプション"
        Me.tab07.UseVisualStyleBackColor = True
        '
        'chkLOCKOUT
        '
        Me.chkLOCKOUT.AutoSize = True
        Me.chkLOCKOUT.Location = New System.Drawing.Point(13, 252)
        Me.chkLOCKOUT.Name = "chkLOCKOUT"
        Me.chkLOCKOUT.Size = New System.Drawing.Size(128, 16)
        Me.chkLOCKOUT.TabIndex = 1
        Me.chkLOCKOUT.Text = "アカウントのロックアウト"
        Me.chkLOCKOUT.UseVisualStyleBackColor = True
        '
        'grbuserAccountControl
        '
        Me.grbuserAccountControl.Controls.Add(Me.chkDONT_REQ_PREAUTH)
        Me.grbuserAccountControl.Controls.Add(Me.chkUSE_DES_KEY_ONLY)
        Me.grbuserAccountControl.Controls.Add(Me.chkNOT_DELEGATED)
        Me.grbuserAccountControl.Controls.Add(Me.chkTRUSTED_FOR_DELEGATION)
        Me.grbuserAccountControl.Controls.Add(Me.chkSMARTCARD_REQUIRED)
        Me.grbuserAccountControl.Controls.Add(Me.chkACCOUNTDISABLE)
        Me.grbuserAccountControl.Controls.Add(Me.chkENCRYPTED_TEXT_PWD_ALLOWED)
        Me.grbuserAccountControl.Controls.Add(Me.chkDONT_EXPIRE_PASSWORD)
        Me.grbuserAccountControl.Controls.Add(Me.chkPASSWD_CANT_CHANGE)
        Me.grbuserAccountControl.Controls.Add(Me.chkPASSWD_NOTREQD)
        Me.grbuserAccountControl.Location = New System.Drawing.Point(6, 6)
        Me.grbuserAccountControl.Name = "grbuserAccountControl"
        Me.grbuserAccountControl.Size = New System.Drawing.Size(279, 240)
        Me.grbuserAccountControl.TabIndex = 0
        Me.grbuserAccountControl.TabStop = False
        Me.grbuserAccountControl.Text = "アカウント　オプション"
        '
        'chkDONT_REQ_PREAUTH
        '
        Me.chkDONT_REQ_PREAUTH.AutoSize = True
        Me.chkDONT_REQ_PREAUTH.Location = New System.Drawing.Point(7, 216)
        Me.chkDONT_REQ_PREAUTH.Name = "chkDONT_REQ_PREAUTH"
        Me.chkDONT_REQ_PREAUTH.Size = New System.Drawing.Size(187, 16)
        Me.chkDONT_REQ_PREAUTH.TabIndex = 9
        Me.chkDONT_REQ_PREAUTH.Text = "Kerberos事前認証を必要としない"
        Me.chkDONT_REQ_PREAUTH.UseVisualStyleBackColor = True
        '
        'chkUSE_DES_KEY_ONLY
        '
        Me.chkUSE_DES_KEY_ONLY.AutoSize = True
        Me.chkUSE_DES_KEY_ONLY.Location = New System.Drawing.Point(7, 194)
        Me.chkUSE_DES_KEY_ONLY.Name = "chkUSE_DES_KEY_ONLY"
        Me.chkUSE_DES_KEY_ONLY.Size = New System.Drawing.Size(181, 16)
        Me.chkUSE_DES_KEY_ONLY.TabIndex = 8
        Me.chkUSE_DES_KEY_ONLY.Text = "このアカウントにDES暗号化を使う"
        Me.chkUSE_DES_KEY_ONLY.UseVisualStyleBackColor = True
        '
        'chkNOT_DELEGATED
        '
        Me.chkNOT_DELEGATED.AutoSize = True
        Me.chkNOT_DELEGATED.Location = New System.Drawing.Point(7, 172)
        Me.chkNOT_DELEGATED.Name = "chkNOT_DELEGATED"
        Me.chkNOT_DELEGATED.Size = New System.Drawing.Size(195, 16)
        Me.chkNOT_DELEGATED.TabIndex = 7
        Me.chkNOT_DELEGATED.Text = "アカウントは重要なので委任できない"
        Me.chkNOT_DELEGATED.UseVisualStyleBackColor = True
        '
        'chkTRUSTED_FOR_DELEGATION
        '
        Me.chkTRUSTED_FOR_DELEGATION.AutoSize = True
        Me.chkTRUSTED_FOR_DELEGATION.Location = New System.Drawing.Point(7, 150)
        Me.chkTRUSTED_FOR_DELEGATION.Name = "chkTRUSTED_FOR_DELEGATION"
        Me.chkTRUSTED_FOR_DELEGATION.Size = New System.Drawing.Size(212, 16)
        Me.chkTRUSTED_FOR_DELEGATION.TabIndex = 6
        Me.chkTRUSTED_FOR_DELEGATION.Text = "アカウントは委任に対して信頼されている"
        Me.chkTRUSTED_FOR_DELEGATION.UseVisualStyleBackColor = True
        '
        'chkSMARTCARD_REQUIRED
        '
        Me.chkSMARTCARD_REQUIRED.AutoSize = True
        Me.chkSMARTCARD_REQUIRED.Location = New System.Drawing.Point(6, 128)
        Me.chkSMARTCARD_REQUIRED.Name = "chkSMARTCARD_REQUIRED"
        Me.chkSMARTCARD_REQUIRED.Size = New System.Drawing.Size(213, 16)
        Me.chkSMARTCARD_REQUIRED.TabIndex = 5
        Me.chkSMARTCARD_REQUIRED.Text = "対話的ログオンにはスマートカードが必要"
        Me.chkSMARTCARD_REQUIRED.UseVisualStyleBackColor = True
        '
        'chkACCOUNTDISABLE
        '
        Me.chkACCOUNTDISABLE.AutoSize = True
        Me.chkACCOUNTDISABLE.Location = New System.Drawing.Point(6, 106)
        Me.chkACCOUNTDISABLE.Name = "chkACCOUNTDISABLE"
        Me.chkACCOUNTDISABLE.Size = New System.Drawing.Size(102, 16)
        Me.chkACCOUNTDISABLE.TabIndex = 4
        Me.chkACCOUNTDISABLE.Text = "アカウントは無効"
        Me.chkACCOUNTDISABLE.UseVisualStyleBackColor = True
        '
        'chkENCRYPTED_TEXT_PWD_ALLOWED
        '
        Me.chkENCRYPTED_TEXT_PWD_ALLOWED.AutoSize = True
        Me.chkENCRYPTED_TEXT_PWD_ALLOWED.Location = New System.Drawing.Point(6, 84)
        Me.chkENCRYPTED_TEXT_PWD_ALLOWED.Name = "chkENCRYPTED_TEXT_PWD_ALLOWED"
        Me.chkENCRYPTED_TEXT_PWD_ALLOWED.Size = New System.Drawing.Size(254, 16)
        Me.chkENCRYPTED_TEXT_PWD_ALLOWED.TabIndex = 3
        Me.chkENCRYPTED_TEXT_PWD_ALLOWED.Text = "暗号化を元に戻せる状態でパスワードを保存する"
        Me.chkENCRYPTED_TEXT_PWD_ALLOWED.UseVisualStyleBackColor = True
        '
        'chkDONT_EXPIRE_PASSWORD
        '
        Me.chkDONT_EXPIRE_PASSWORD.AutoSize = True
        Me.chkDONT_EXPIRE_PASSWORD.Location = New System.Drawing.Point(6, 62)
        Me.chkDONT_EXPIRE_PASSWORD.Name = "chkDONT_EXPIRE_PASSWORD"
        Me.chkDONT_EXPIRE_PASSWORD.Size = New System.Drawing.Size(144, 16)
        Me.chkDONT_EXPIRE_PASSWORD.TabIndex = 2
        Me.chkDONT_EXPIRE_PASSWORD.Text = "パスワードを無期限にする"
        Me.chkDONT_EXPIRE_PASSWORD.UseVisualStyleBackColor = True
        '
        'chkPASSWD_CANT_CHANGE
        '
        Me.chkPASSWD_CANT_CHANGE.AutoSize = True
        Me.chkPASSWD_CANT_CHANGE.Location = New System.Drawing.Point(6, 40)
        Me.chkPASSWD_CANT_CHANGE.Name = "chkPASSWD_CANT_CHANGE"
        Me.chkPASSWD_CANT_CHANGE.Size = New System.Drawing.Size(193, 16)
        Me.chkPASSWD_CANT_CHANGE.TabIndex = 1
        Me.chkPASSWD_CANT_CHANGE.Text = "ユーザーはパスワードを変更できない"
        Me.chkPASSWD_CANT_CHANGE.UseVisualStyleBackColor = True
        '
        'chkPASSWD_NOTREQD
        '
        Me.chkPASSWD_NOTREQD.AutoSize = True
        Me.chkPASSWD_NOTREQD.Location = New System.Drawing.Point(6, 18)
        Me.chkPASSWD_NOTREQD.Name = "chkPASSWD_NOTREQD"
        Me.chkPASSWD_NOTREQD.Size = New System.Drawing.Size(260, 16)
        Me.chkPASSWD_NOTREQD.TabIndex = 0
        Me.chkPASSWD_NOTREQD.Text = "ユーザーは次回ログオン時にパスワード変更が必要"
        Me.chkPASSWD_NOTREQD.UseVisualStyleBackColor = True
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
        Me.lvPro.TabIndex = 2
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
        Me.cmdGroupAdd.TabIndex = 42
        Me.cmdGroupAdd.Text = "追加"
        Me.cmdGroupAdd.UseVisualStyleBackColor = True
        '
        'cmdGroupRemove
        '
        Me.cmdGroupRemove.Location = New System.Drawing.Point(437, 295)
        Me.cmdGroupRemove.Name = "cmdGroupRemove"
        Me.cmdGroupRemove.Size = New System.Drawing.Size(85, 26)
        Me.cmdGroupRemove.TabIndex = 41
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
        Me.lvGroup.TabIndex = 40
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
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(459, 406)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(85, 26)
        Me.cmdEnd.TabIndex = 22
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
        Me.cmdUpdate.TabIndex = 36
        Me.cmdUpdate.Text = "登録"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(165, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(220, 19)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "こっちが最終やりたいパターン"
        '
        'dlgUpdUser_comp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(553, 438)
        Me.Controls.Add(Me.Label13)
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
        Me.Name = "dlgUpdUser_comp"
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
        Me.tab07.ResumeLayout(False)
        Me.tab07.PerformLayout()
        Me.grbuserAccountControl.ResumeLayout(False)
        Me.grbuserAccountControl.PerformLayout()
        Me.tab01.ResumeLayout(False)
        Me.tab03.ResumeLayout(False)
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
    Friend WithEvents tab07 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtprofilePath As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbhomeDrive As System.Windows.Forms.ComboBox
    Friend WithEvents rdoNetDrive As System.Windows.Forms.RadioButton
    Friend WithEvents rdoLocal As System.Windows.Forms.RadioButton
    Friend WithEvents txthomeDirectory1 As System.Windows.Forms.TextBox
    Friend WithEvents txtscriptPath As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txthomeDirectory2 As System.Windows.Forms.TextBox
    Friend WithEvents grbuserAccountControl As System.Windows.Forms.GroupBox
    Friend WithEvents chkDONT_REQ_PREAUTH As System.Windows.Forms.CheckBox
    Friend WithEvents chkUSE_DES_KEY_ONLY As System.Windows.Forms.CheckBox
    Friend WithEvents chkNOT_DELEGATED As System.Windows.Forms.CheckBox
    Friend WithEvents chkTRUSTED_FOR_DELEGATION As System.Windows.Forms.CheckBox
    Friend WithEvents chkSMARTCARD_REQUIRED As System.Windows.Forms.CheckBox
    Friend WithEvents chkACCOUNTDISABLE As System.Windows.Forms.CheckBox
    Friend WithEvents chkENCRYPTED_TEXT_PWD_ALLOWED As System.Windows.Forms.CheckBox
    Friend WithEvents chkDONT_EXPIRE_PASSWORD As System.Windows.Forms.CheckBox
    Friend WithEvents chkPASSWD_CANT_CHANGE As System.Windows.Forms.CheckBox
    Friend WithEvents chkPASSWD_NOTREQD As System.Windows.Forms.CheckBox
    Friend WithEvents chkLOCKOUT As System.Windows.Forms.CheckBox
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
