<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_設定
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Tab_設定 = New System.Windows.Forms.TabControl
        Me.Tab_全般 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Chk_ポップアップ自動消去 = New System.Windows.Forms.CheckBox
        Me.Gb_Windows = New System.Windows.Forms.GroupBox
        Me.Chk_イベントログ表示 = New System.Windows.Forms.CheckBox
        Me.Chk_閉じるで最小化 = New System.Windows.Forms.CheckBox
        Me.Chk_起動時に開く = New System.Windows.Forms.CheckBox
        Me.Chk_最小化で起動 = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Chk_自動監視スタート = New System.Windows.Forms.CheckBox
        Me.Lbl_巡回Tips = New System.Windows.Forms.Label
        Me.Lbl_巡回インターバル = New System.Windows.Forms.Label
        Me.Txt_巡回インターバル = New System.Windows.Forms.TextBox
        Me.Chk_メンテスルー = New System.Windows.Forms.CheckBox
        Me.Tab_DDR = New System.Windows.Forms.TabPage
        Me.Gb_DDRポップアップ = New System.Windows.Forms.GroupBox
        Me.Chk_DDR音 = New System.Windows.Forms.CheckBox
        Me.Chk_DDRポップアップ = New System.Windows.Forms.CheckBox
        Me.Gb_DDRer = New System.Windows.Forms.GroupBox
        Me.Radio_DDRerList = New System.Windows.Forms.RadioButton
        Me.Radio_DDRerGATE = New System.Windows.Forms.RadioButton
        Me.Lbl_DDRer09 = New System.Windows.Forms.Label
        Me.Txt_DDRer09 = New System.Windows.Forms.TextBox
        Me.Lbl_DDRer10 = New System.Windows.Forms.Label
        Me.Txt_DDRer10 = New System.Windows.Forms.TextBox
        Me.Lbl_DDRer07 = New System.Windows.Forms.Label
        Me.Txt_DDRer07 = New System.Windows.Forms.TextBox
        Me.Lbl_DDRer08 = New System.Windows.Forms.Label
        Me.Txt_DDRer08 = New System.Windows.Forms.TextBox
        Me.Lbl_DDRer06 = New System.Windows.Forms.Label
        Me.Txt_DDRer06 = New System.Windows.Forms.TextBox
        Me.Lbl_DDRer04 = New System.Windows.Forms.Label
        Me.Txt_DDRer04 = New System.Windows.Forms.TextBox
        Me.Lbl_DDRer05 = New System.Windows.Forms.Label
        Me.Txt_DDRer05 = New System.Windows.Forms.TextBox
        Me.Lbl_DDRtips01 = New System.Windows.Forms.Label
        Me.Lbl_DDRer02 = New System.Windows.Forms.Label
        Me.Txt_DDRer02 = New System.Windows.Forms.TextBox
        Me.Lbl_DDRer03 = New System.Windows.Forms.Label
        Me.Txt_DDRer03 = New System.Windows.Forms.TextBox
        Me.Lbl_DDRer01 = New System.Windows.Forms.Label
        Me.Txt_DDRer01 = New System.Windows.Forms.TextBox
        Me.Tab_ギタドラ = New System.Windows.Forms.TabPage
        Me.Gb_GDプレイヤー = New System.Windows.Forms.GroupBox
        Me.Link_GDrival = New System.Windows.Forms.LinkLabel
        Me.Lbl_GDtips01 = New System.Windows.Forms.Label
        Me.Gb_GDポップアップ = New System.Windows.Forms.GroupBox
        Me.Chk_GD音 = New System.Windows.Forms.CheckBox
        Me.Chk_GDポップアップ = New System.Windows.Forms.CheckBox
        Me.Tab_IIDX = New System.Windows.Forms.TabPage
        Me.Gb_IIDXer = New System.Windows.Forms.GroupBox
        Me.Lbl_IIDXtips02 = New System.Windows.Forms.Label
        Me.Link_IIDXFollow = New System.Windows.Forms.LinkLabel
        Me.Lbl_IIDXtips01 = New System.Windows.Forms.Label
        Me.Gb_IIDXポップアップ = New System.Windows.Forms.GroupBox
        Me.Chk_IIDX音 = New System.Windows.Forms.CheckBox
        Me.Chk_IIDXポップアップ = New System.Windows.Forms.CheckBox
        Me.Tab_LR2 = New System.Windows.Forms.TabPage
        Me.Gb_LR2ポップアップ = New System.Windows.Forms.GroupBox
        Me.Chk_LR2音 = New System.Windows.Forms.CheckBox
        Me.Chk_LR2ポップアップ = New System.Windows.Forms.CheckBox
        Me.Gb_LR2プレイヤー = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Lbl_LR2er09 = New System.Windows.Forms.Label
        Me.Txt_LR2er09 = New System.Windows.Forms.TextBox
        Me.Lbl_LR2er10 = New System.Windows.Forms.Label
        Me.Txt_LR2er10 = New System.Windows.Forms.TextBox
        Me.Lbl_LR2er07 = New System.Windows.Forms.Label
        Me.Txt_LR2er07 = New System.Windows.Forms.TextBox
        Me.Lbl_LR2er08 = New System.Windows.Forms.Label
        Me.Txt_LR2er08 = New System.Windows.Forms.TextBox
        Me.Lbl_LR2er06 = New System.Windows.Forms.Label
        Me.Txt_LR2er06 = New System.Windows.Forms.TextBox
        Me.Lbl_LR2er04 = New System.Windows.Forms.Label
        Me.Txt_LR2er04 = New System.Windows.Forms.TextBox
        Me.Lbl_LR2er05 = New System.Windows.Forms.Label
        Me.Txt_LR2er05 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Lbl_LR2er02 = New System.Windows.Forms.Label
        Me.Txt_LR2er02 = New System.Windows.Forms.TextBox
        Me.Lbl_LR2er03 = New System.Windows.Forms.Label
        Me.Txt_LR2er03 = New System.Windows.Forms.TextBox
        Me.Lbl_LR2er01 = New System.Windows.Forms.Label
        Me.Txt_LR2er01 = New System.Windows.Forms.TextBox
        Me.Btn_キャンセル = New System.Windows.Forms.Button
        Me.Btn_OK = New System.Windows.Forms.Button
        Me.Tab_設定.SuspendLayout()
        Me.Tab_全般.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Gb_Windows.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Tab_DDR.SuspendLayout()
        Me.Gb_DDRポップアップ.SuspendLayout()
        Me.Gb_DDRer.SuspendLayout()
        Me.Tab_ギタドラ.SuspendLayout()
        Me.Gb_GDプレイヤー.SuspendLayout()
        Me.Gb_GDポップアップ.SuspendLayout()
        Me.Tab_IIDX.SuspendLayout()
        Me.Gb_IIDXer.SuspendLayout()
        Me.Gb_IIDXポップアップ.SuspendLayout()
        Me.Tab_LR2.SuspendLayout()
        Me.Gb_LR2ポップアップ.SuspendLayout()
        Me.Gb_LR2プレイヤー.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab_設定
        '
        Me.Tab_設定.Controls.Add(Me.Tab_全般)
        Me.Tab_設定.Controls.Add(Me.Tab_DDR)
        Me.Tab_設定.Controls.Add(Me.Tab_ギタドラ)
        Me.Tab_設定.Controls.Add(Me.Tab_IIDX)
        Me.Tab_設定.Controls.Add(Me.Tab_LR2)
        Me.Tab_設定.Location = New System.Drawing.Point(8, 10)
        Me.Tab_設定.Name = "Tab_設定"
        Me.Tab_設定.SelectedIndex = 0
        Me.Tab_設定.Size = New System.Drawing.Size(342, 343)
        Me.Tab_設定.TabIndex = 0
        '
        'Tab_全般
        '
        Me.Tab_全般.Controls.Add(Me.GroupBox1)
        Me.Tab_全般.Controls.Add(Me.Gb_Windows)
        Me.Tab_全般.Controls.Add(Me.GroupBox2)
        Me.Tab_全般.Location = New System.Drawing.Point(4, 22)
        Me.Tab_全般.Name = "Tab_全般"
        Me.Tab_全般.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_全般.Size = New System.Drawing.Size(334, 317)
        Me.Tab_全般.TabIndex = 0
        Me.Tab_全般.Text = "全般"
        Me.Tab_全般.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Chk_ポップアップ自動消去)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 258)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 47)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ポップアップ"
        '
        'Chk_ポップアップ自動消去
        '
        Me.Chk_ポップアップ自動消去.AutoSize = True
        Me.Chk_ポップアップ自動消去.Location = New System.Drawing.Point(17, 19)
        Me.Chk_ポップアップ自動消去.Name = "Chk_ポップアップ自動消去"
        Me.Chk_ポップアップ自動消去.Size = New System.Drawing.Size(190, 16)
        Me.Chk_ポップアップ自動消去.TabIndex = 0
        Me.Chk_ポップアップ自動消去.Text = "時間経過でポップアップを自動消去"
        Me.Chk_ポップアップ自動消去.UseVisualStyleBackColor = True
        '
        'Gb_Windows
        '
        Me.Gb_Windows.Controls.Add(Me.Chk_イベントログ表示)
        Me.Gb_Windows.Controls.Add(Me.Chk_閉じるで最小化)
        Me.Gb_Windows.Controls.Add(Me.Chk_起動時に開く)
        Me.Gb_Windows.Controls.Add(Me.Chk_最小化で起動)
        Me.Gb_Windows.Location = New System.Drawing.Point(15, 15)
        Me.Gb_Windows.Name = "Gb_Windows"
        Me.Gb_Windows.Size = New System.Drawing.Size(304, 121)
        Me.Gb_Windows.TabIndex = 13
        Me.Gb_Windows.TabStop = False
        Me.Gb_Windows.Text = "起動時の設定"
        '
        'Chk_イベントログ表示
        '
        Me.Chk_イベントログ表示.AutoSize = True
        Me.Chk_イベントログ表示.Checked = True
        Me.Chk_イベントログ表示.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_イベントログ表示.Location = New System.Drawing.Point(17, 90)
        Me.Chk_イベントログ表示.Name = "Chk_イベントログ表示"
        Me.Chk_イベントログ表示.Size = New System.Drawing.Size(187, 16)
        Me.Chk_イベントログ表示.TabIndex = 5
        Me.Chk_イベントログ表示.Text = "イベントログを表示した状態で起動"
        Me.Chk_イベントログ表示.UseVisualStyleBackColor = True
        '
        'Chk_閉じるで最小化
        '
        Me.Chk_閉じるで最小化.AutoSize = True
        Me.Chk_閉じるで最小化.Checked = True
        Me.Chk_閉じるで最小化.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_閉じるで最小化.Location = New System.Drawing.Point(17, 68)
        Me.Chk_閉じるで最小化.Name = "Chk_閉じるで最小化"
        Me.Chk_閉じるで最小化.Size = New System.Drawing.Size(187, 16)
        Me.Chk_閉じるで最小化.TabIndex = 4
        Me.Chk_閉じるで最小化.Text = "閉じるボタンでタスクトレイに最小化"
        Me.Chk_閉じるで最小化.UseVisualStyleBackColor = True
        '
        'Chk_起動時に開く
        '
        Me.Chk_起動時に開く.AutoSize = True
        Me.Chk_起動時に開く.Location = New System.Drawing.Point(17, 24)
        Me.Chk_起動時に開く.Name = "Chk_起動時に開く"
        Me.Chk_起動時に開く.Size = New System.Drawing.Size(236, 16)
        Me.Chk_起動時に開く.TabIndex = 1
        Me.Chk_起動時に開く.Text = "Windows起動時に開く (スタートアップに登録)"
        Me.Chk_起動時に開く.UseVisualStyleBackColor = True
        '
        'Chk_最小化で起動
        '
        Me.Chk_最小化で起動.AutoSize = True
        Me.Chk_最小化で起動.Location = New System.Drawing.Point(17, 46)
        Me.Chk_最小化で起動.Name = "Chk_最小化で起動"
        Me.Chk_最小化で起動.Size = New System.Drawing.Size(155, 16)
        Me.Chk_最小化で起動.TabIndex = 2
        Me.Chk_最小化で起動.Text = "最小化した状態で起動する"
        Me.Chk_最小化で起動.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Chk_自動監視スタート)
        Me.GroupBox2.Controls.Add(Me.Lbl_巡回Tips)
        Me.GroupBox2.Controls.Add(Me.Lbl_巡回インターバル)
        Me.GroupBox2.Controls.Add(Me.Txt_巡回インターバル)
        Me.GroupBox2.Controls.Add(Me.Chk_メンテスルー)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 147)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(304, 100)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "監視設定"
        '
        'Chk_自動監視スタート
        '
        Me.Chk_自動監視スタート.AutoSize = True
        Me.Chk_自動監視スタート.Location = New System.Drawing.Point(17, 47)
        Me.Chk_自動監視スタート.Name = "Chk_自動監視スタート"
        Me.Chk_自動監視スタート.Size = New System.Drawing.Size(277, 16)
        Me.Chk_自動監視スタート.TabIndex = 12
        Me.Chk_自動監視スタート.Text = "起動時にGATEログインOKのとき、監視を自動スタート"
        Me.Chk_自動監視スタート.UseVisualStyleBackColor = True
        '
        'Lbl_巡回Tips
        '
        Me.Lbl_巡回Tips.AutoSize = True
        Me.Lbl_巡回Tips.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_巡回Tips.Location = New System.Drawing.Point(175, 24)
        Me.Lbl_巡回Tips.Name = "Lbl_巡回Tips"
        Me.Lbl_巡回Tips.Size = New System.Drawing.Size(112, 12)
        Me.Lbl_巡回Tips.TabIndex = 11
        Me.Lbl_巡回Tips.Text = "※60秒以上しかだめよ"
        '
        'Lbl_巡回インターバル
        '
        Me.Lbl_巡回インターバル.AutoSize = True
        Me.Lbl_巡回インターバル.Location = New System.Drawing.Point(15, 24)
        Me.Lbl_巡回インターバル.Name = "Lbl_巡回インターバル"
        Me.Lbl_巡回インターバル.Size = New System.Drawing.Size(109, 12)
        Me.Lbl_巡回インターバル.TabIndex = 9
        Me.Lbl_巡回インターバル.Text = "巡回インターバル（秒）"
        '
        'Txt_巡回インターバル
        '
        Me.Txt_巡回インターバル.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_巡回インターバル.Location = New System.Drawing.Point(129, 21)
        Me.Txt_巡回インターバル.MaxLength = 5
        Me.Txt_巡回インターバル.Name = "Txt_巡回インターバル"
        Me.Txt_巡回インターバル.Size = New System.Drawing.Size(37, 19)
        Me.Txt_巡回インターバル.TabIndex = 4
        Me.Txt_巡回インターバル.Text = "60"
        Me.Txt_巡回インターバル.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Chk_メンテスルー
        '
        Me.Chk_メンテスルー.AutoSize = True
        Me.Chk_メンテスルー.Checked = True
        Me.Chk_メンテスルー.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_メンテスルー.Location = New System.Drawing.Point(17, 69)
        Me.Chk_メンテスルー.Name = "Chk_メンテスルー"
        Me.Chk_メンテスルー.Size = New System.Drawing.Size(221, 16)
        Me.Chk_メンテスルー.TabIndex = 5
        Me.Chk_メンテスルー.Text = "システム時刻が5～7時のときに監視しない"
        Me.Chk_メンテスルー.UseVisualStyleBackColor = True
        '
        'Tab_DDR
        '
        Me.Tab_DDR.Controls.Add(Me.Gb_DDRポップアップ)
        Me.Tab_DDR.Controls.Add(Me.Gb_DDRer)
        Me.Tab_DDR.Location = New System.Drawing.Point(4, 22)
        Me.Tab_DDR.Name = "Tab_DDR"
        Me.Tab_DDR.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_DDR.Size = New System.Drawing.Size(334, 317)
        Me.Tab_DDR.TabIndex = 1
        Me.Tab_DDR.Text = "DDRA"
        Me.Tab_DDR.UseVisualStyleBackColor = True
        '
        'Gb_DDRポップアップ
        '
        Me.Gb_DDRポップアップ.Controls.Add(Me.Chk_DDR音)
        Me.Gb_DDRポップアップ.Controls.Add(Me.Chk_DDRポップアップ)
        Me.Gb_DDRポップアップ.Location = New System.Drawing.Point(15, 248)
        Me.Gb_DDRポップアップ.Name = "Gb_DDRポップアップ"
        Me.Gb_DDRポップアップ.Size = New System.Drawing.Size(304, 47)
        Me.Gb_DDRポップアップ.TabIndex = 11
        Me.Gb_DDRポップアップ.TabStop = False
        Me.Gb_DDRポップアップ.Text = "ポップアップ"
        '
        'Chk_DDR音
        '
        Me.Chk_DDR音.AutoSize = True
        Me.Chk_DDR音.Location = New System.Drawing.Point(179, 19)
        Me.Chk_DDR音.Name = "Chk_DDR音"
        Me.Chk_DDR音.Size = New System.Drawing.Size(75, 16)
        Me.Chk_DDR音.TabIndex = 1
        Me.Chk_DDR音.Text = "音を鳴らす"
        Me.Chk_DDR音.UseVisualStyleBackColor = True
        '
        'Chk_DDRポップアップ
        '
        Me.Chk_DDRポップアップ.AutoSize = True
        Me.Chk_DDRポップアップ.Location = New System.Drawing.Point(17, 19)
        Me.Chk_DDRポップアップ.Name = "Chk_DDRポップアップ"
        Me.Chk_DDRポップアップ.Size = New System.Drawing.Size(144, 16)
        Me.Chk_DDRポップアップ.TabIndex = 0
        Me.Chk_DDRポップアップ.Text = "更新時にポップアップ表示"
        Me.Chk_DDRポップアップ.UseVisualStyleBackColor = True
        '
        'Gb_DDRer
        '
        Me.Gb_DDRer.Controls.Add(Me.Radio_DDRerList)
        Me.Gb_DDRer.Controls.Add(Me.Radio_DDRerGATE)
        Me.Gb_DDRer.Controls.Add(Me.Lbl_DDRer09)
        Me.Gb_DDRer.Controls.Add(Me.Txt_DDRer09)
        Me.Gb_DDRer.Controls.Add(Me.Lbl_DDRer10)
        Me.Gb_DDRer.Controls.Add(Me.Txt_DDRer10)
        Me.Gb_DDRer.Controls.Add(Me.Lbl_DDRer07)
        Me.Gb_DDRer.Controls.Add(Me.Txt_DDRer07)
        Me.Gb_DDRer.Controls.Add(Me.Lbl_DDRer08)
        Me.Gb_DDRer.Controls.Add(Me.Txt_DDRer08)
        Me.Gb_DDRer.Controls.Add(Me.Lbl_DDRer06)
        Me.Gb_DDRer.Controls.Add(Me.Txt_DDRer06)
        Me.Gb_DDRer.Controls.Add(Me.Lbl_DDRer04)
        Me.Gb_DDRer.Controls.Add(Me.Txt_DDRer04)
        Me.Gb_DDRer.Controls.Add(Me.Lbl_DDRer05)
        Me.Gb_DDRer.Controls.Add(Me.Txt_DDRer05)
        Me.Gb_DDRer.Controls.Add(Me.Lbl_DDRtips01)
        Me.Gb_DDRer.Controls.Add(Me.Lbl_DDRer02)
        Me.Gb_DDRer.Controls.Add(Me.Txt_DDRer02)
        Me.Gb_DDRer.Controls.Add(Me.Lbl_DDRer03)
        Me.Gb_DDRer.Controls.Add(Me.Txt_DDRer03)
        Me.Gb_DDRer.Controls.Add(Me.Lbl_DDRer01)
        Me.Gb_DDRer.Controls.Add(Me.Txt_DDRer01)
        Me.Gb_DDRer.Location = New System.Drawing.Point(15, 15)
        Me.Gb_DDRer.Name = "Gb_DDRer"
        Me.Gb_DDRer.Size = New System.Drawing.Size(304, 222)
        Me.Gb_DDRer.TabIndex = 10
        Me.Gb_DDRer.TabStop = False
        Me.Gb_DDRer.Text = "DDRerの登録"
        '
        'Radio_DDRerList
        '
        Me.Radio_DDRerList.AutoSize = True
        Me.Radio_DDRerList.Location = New System.Drawing.Point(17, 46)
        Me.Radio_DDRerList.Name = "Radio_DDRerList"
        Me.Radio_DDRerList.Size = New System.Drawing.Size(114, 16)
        Me.Radio_DDRerList.TabIndex = 28
        Me.Radio_DDRerList.Text = "以下のリストを使用"
        Me.Radio_DDRerList.UseVisualStyleBackColor = True
        '
        'Radio_DDRerGATE
        '
        Me.Radio_DDRerGATE.AutoSize = True
        Me.Radio_DDRerGATE.Checked = True
        Me.Radio_DDRerGATE.Location = New System.Drawing.Point(17, 24)
        Me.Radio_DDRerGATE.Name = "Radio_DDRerGATE"
        Me.Radio_DDRerGATE.Size = New System.Drawing.Size(218, 16)
        Me.Radio_DDRerGATE.TabIndex = 27
        Me.Radio_DDRerGATE.TabStop = True
        Me.Radio_DDRerGATE.Text = "GATEで登録しているライバルリストを使用"
        Me.Radio_DDRerGATE.UseVisualStyleBackColor = True
        '
        'Lbl_DDRer09
        '
        Me.Lbl_DDRer09.AutoSize = True
        Me.Lbl_DDRer09.Location = New System.Drawing.Point(164, 137)
        Me.Lbl_DDRer09.Name = "Lbl_DDRer09"
        Me.Lbl_DDRer09.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_DDRer09.TabIndex = 26
        Me.Lbl_DDRer09.Text = "9人目"
        '
        'Txt_DDRer09
        '
        Me.Txt_DDRer09.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_DDRer09.Location = New System.Drawing.Point(211, 134)
        Me.Txt_DDRer09.MaxLength = 8
        Me.Txt_DDRer09.Name = "Txt_DDRer09"
        Me.Txt_DDRer09.Size = New System.Drawing.Size(67, 19)
        Me.Txt_DDRer09.TabIndex = 16
        Me.Txt_DDRer09.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_DDRer10
        '
        Me.Lbl_DDRer10.AutoSize = True
        Me.Lbl_DDRer10.Location = New System.Drawing.Point(158, 158)
        Me.Lbl_DDRer10.Name = "Lbl_DDRer10"
        Me.Lbl_DDRer10.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_DDRer10.TabIndex = 24
        Me.Lbl_DDRer10.Text = "10人目"
        '
        'Txt_DDRer10
        '
        Me.Txt_DDRer10.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_DDRer10.Location = New System.Drawing.Point(211, 155)
        Me.Txt_DDRer10.MaxLength = 8
        Me.Txt_DDRer10.Name = "Txt_DDRer10"
        Me.Txt_DDRer10.Size = New System.Drawing.Size(67, 19)
        Me.Txt_DDRer10.TabIndex = 17
        Me.Txt_DDRer10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_DDRer07
        '
        Me.Lbl_DDRer07.AutoSize = True
        Me.Lbl_DDRer07.Location = New System.Drawing.Point(164, 95)
        Me.Lbl_DDRer07.Name = "Lbl_DDRer07"
        Me.Lbl_DDRer07.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_DDRer07.TabIndex = 22
        Me.Lbl_DDRer07.Text = "7人目"
        '
        'Txt_DDRer07
        '
        Me.Txt_DDRer07.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_DDRer07.Location = New System.Drawing.Point(211, 92)
        Me.Txt_DDRer07.MaxLength = 8
        Me.Txt_DDRer07.Name = "Txt_DDRer07"
        Me.Txt_DDRer07.Size = New System.Drawing.Size(67, 19)
        Me.Txt_DDRer07.TabIndex = 14
        Me.Txt_DDRer07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_DDRer08
        '
        Me.Lbl_DDRer08.AutoSize = True
        Me.Lbl_DDRer08.Location = New System.Drawing.Point(164, 116)
        Me.Lbl_DDRer08.Name = "Lbl_DDRer08"
        Me.Lbl_DDRer08.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_DDRer08.TabIndex = 20
        Me.Lbl_DDRer08.Text = "8人目"
        '
        'Txt_DDRer08
        '
        Me.Txt_DDRer08.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_DDRer08.Location = New System.Drawing.Point(211, 113)
        Me.Txt_DDRer08.MaxLength = 8
        Me.Txt_DDRer08.Name = "Txt_DDRer08"
        Me.Txt_DDRer08.Size = New System.Drawing.Size(67, 19)
        Me.Txt_DDRer08.TabIndex = 15
        Me.Txt_DDRer08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_DDRer06
        '
        Me.Lbl_DDRer06.AutoSize = True
        Me.Lbl_DDRer06.Location = New System.Drawing.Point(164, 74)
        Me.Lbl_DDRer06.Name = "Lbl_DDRer06"
        Me.Lbl_DDRer06.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_DDRer06.TabIndex = 18
        Me.Lbl_DDRer06.Text = "6人目"
        '
        'Txt_DDRer06
        '
        Me.Txt_DDRer06.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_DDRer06.Location = New System.Drawing.Point(211, 71)
        Me.Txt_DDRer06.MaxLength = 8
        Me.Txt_DDRer06.Name = "Txt_DDRer06"
        Me.Txt_DDRer06.Size = New System.Drawing.Size(67, 19)
        Me.Txt_DDRer06.TabIndex = 13
        Me.Txt_DDRer06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_DDRer04
        '
        Me.Lbl_DDRer04.AutoSize = True
        Me.Lbl_DDRer04.Location = New System.Drawing.Point(15, 137)
        Me.Lbl_DDRer04.Name = "Lbl_DDRer04"
        Me.Lbl_DDRer04.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_DDRer04.TabIndex = 16
        Me.Lbl_DDRer04.Text = "4人目"
        '
        'Txt_DDRer04
        '
        Me.Txt_DDRer04.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_DDRer04.Location = New System.Drawing.Point(62, 134)
        Me.Txt_DDRer04.MaxLength = 8
        Me.Txt_DDRer04.Name = "Txt_DDRer04"
        Me.Txt_DDRer04.Size = New System.Drawing.Size(67, 19)
        Me.Txt_DDRer04.TabIndex = 11
        Me.Txt_DDRer04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_DDRer05
        '
        Me.Lbl_DDRer05.AutoSize = True
        Me.Lbl_DDRer05.Location = New System.Drawing.Point(15, 158)
        Me.Lbl_DDRer05.Name = "Lbl_DDRer05"
        Me.Lbl_DDRer05.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_DDRer05.TabIndex = 14
        Me.Lbl_DDRer05.Text = "5人目"
        '
        'Txt_DDRer05
        '
        Me.Txt_DDRer05.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_DDRer05.Location = New System.Drawing.Point(62, 155)
        Me.Txt_DDRer05.MaxLength = 8
        Me.Txt_DDRer05.Name = "Txt_DDRer05"
        Me.Txt_DDRer05.Size = New System.Drawing.Size(67, 19)
        Me.Txt_DDRer05.TabIndex = 12
        Me.Txt_DDRer05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_DDRtips01
        '
        Me.Lbl_DDRtips01.AutoSize = True
        Me.Lbl_DDRtips01.Location = New System.Drawing.Point(15, 186)
        Me.Lbl_DDRtips01.Name = "Lbl_DDRtips01"
        Me.Lbl_DDRtips01.Size = New System.Drawing.Size(218, 12)
        Me.Lbl_DDRtips01.TabIndex = 13
        Me.Lbl_DDRtips01.Text = "※DDR-CODEをハイフン(-)なしの8桁で入力"
        '
        'Lbl_DDRer02
        '
        Me.Lbl_DDRer02.AutoSize = True
        Me.Lbl_DDRer02.Location = New System.Drawing.Point(15, 95)
        Me.Lbl_DDRer02.Name = "Lbl_DDRer02"
        Me.Lbl_DDRer02.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_DDRer02.TabIndex = 11
        Me.Lbl_DDRer02.Text = "2人目"
        '
        'Txt_DDRer02
        '
        Me.Txt_DDRer02.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_DDRer02.Location = New System.Drawing.Point(62, 92)
        Me.Txt_DDRer02.MaxLength = 8
        Me.Txt_DDRer02.Name = "Txt_DDRer02"
        Me.Txt_DDRer02.Size = New System.Drawing.Size(67, 19)
        Me.Txt_DDRer02.TabIndex = 9
        Me.Txt_DDRer02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_DDRer03
        '
        Me.Lbl_DDRer03.AutoSize = True
        Me.Lbl_DDRer03.Location = New System.Drawing.Point(15, 116)
        Me.Lbl_DDRer03.Name = "Lbl_DDRer03"
        Me.Lbl_DDRer03.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_DDRer03.TabIndex = 9
        Me.Lbl_DDRer03.Text = "3人目"
        '
        'Txt_DDRer03
        '
        Me.Txt_DDRer03.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_DDRer03.Location = New System.Drawing.Point(62, 113)
        Me.Txt_DDRer03.MaxLength = 8
        Me.Txt_DDRer03.Name = "Txt_DDRer03"
        Me.Txt_DDRer03.Size = New System.Drawing.Size(67, 19)
        Me.Txt_DDRer03.TabIndex = 10
        Me.Txt_DDRer03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_DDRer01
        '
        Me.Lbl_DDRer01.AutoSize = True
        Me.Lbl_DDRer01.Location = New System.Drawing.Point(15, 74)
        Me.Lbl_DDRer01.Name = "Lbl_DDRer01"
        Me.Lbl_DDRer01.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_DDRer01.TabIndex = 4
        Me.Lbl_DDRer01.Text = "1人目"
        '
        'Txt_DDRer01
        '
        Me.Txt_DDRer01.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_DDRer01.Location = New System.Drawing.Point(62, 71)
        Me.Txt_DDRer01.MaxLength = 8
        Me.Txt_DDRer01.Name = "Txt_DDRer01"
        Me.Txt_DDRer01.Size = New System.Drawing.Size(67, 19)
        Me.Txt_DDRer01.TabIndex = 8
        Me.Txt_DDRer01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tab_ギタドラ
        '
        Me.Tab_ギタドラ.Controls.Add(Me.Gb_GDプレイヤー)
        Me.Tab_ギタドラ.Controls.Add(Me.Gb_GDポップアップ)
        Me.Tab_ギタドラ.Location = New System.Drawing.Point(4, 22)
        Me.Tab_ギタドラ.Name = "Tab_ギタドラ"
        Me.Tab_ギタドラ.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_ギタドラ.Size = New System.Drawing.Size(334, 317)
        Me.Tab_ギタドラ.TabIndex = 2
        Me.Tab_ギタドラ.Text = "GITADORA EXCHAIN"
        Me.Tab_ギタドラ.UseVisualStyleBackColor = True
        '
        'Gb_GDプレイヤー
        '
        Me.Gb_GDプレイヤー.Controls.Add(Me.Link_GDrival)
        Me.Gb_GDプレイヤー.Controls.Add(Me.Lbl_GDtips01)
        Me.Gb_GDプレイヤー.Location = New System.Drawing.Point(15, 15)
        Me.Gb_GDプレイヤー.Name = "Gb_GDプレイヤー"
        Me.Gb_GDプレイヤー.Size = New System.Drawing.Size(304, 222)
        Me.Gb_GDプレイヤー.TabIndex = 13
        Me.Gb_GDプレイヤー.TabStop = False
        Me.Gb_GDプレイヤー.Text = "プレイヤーの登録"
        '
        'Link_GDrival
        '
        Me.Link_GDrival.AutoSize = True
        Me.Link_GDrival.DisabledLinkColor = System.Drawing.SystemColors.Control
        Me.Link_GDrival.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Link_GDrival.Location = New System.Drawing.Point(15, 72)
        Me.Link_GDrival.Name = "Link_GDrival"
        Me.Link_GDrival.Size = New System.Drawing.Size(106, 12)
        Me.Link_GDrival.TabIndex = 11
        Me.Link_GDrival.TabStop = True
        Me.Link_GDrival.Text = "ライバル一覧ページへ"
        '
        'Lbl_GDtips01
        '
        Me.Lbl_GDtips01.AutoSize = True
        Me.Lbl_GDtips01.Location = New System.Drawing.Point(15, 24)
        Me.Lbl_GDtips01.Name = "Lbl_GDtips01"
        Me.Lbl_GDtips01.Size = New System.Drawing.Size(198, 36)
        Me.Lbl_GDtips01.TabIndex = 13
        Me.Lbl_GDtips01.Text = "ライバルが自動的に監視対象となります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "GATEでラ" & _
            "イバル登録を行ってください。"
        '
        'Gb_GDポップアップ
        '
        Me.Gb_GDポップアップ.Controls.Add(Me.Chk_GD音)
        Me.Gb_GDポップアップ.Controls.Add(Me.Chk_GDポップアップ)
        Me.Gb_GDポップアップ.Location = New System.Drawing.Point(15, 248)
        Me.Gb_GDポップアップ.Name = "Gb_GDポップアップ"
        Me.Gb_GDポップアップ.Size = New System.Drawing.Size(304, 47)
        Me.Gb_GDポップアップ.TabIndex = 12
        Me.Gb_GDポップアップ.TabStop = False
        Me.Gb_GDポップアップ.Text = "ポップアップ"
        '
        'Chk_GD音
        '
        Me.Chk_GD音.AutoSize = True
        Me.Chk_GD音.Location = New System.Drawing.Point(179, 19)
        Me.Chk_GD音.Name = "Chk_GD音"
        Me.Chk_GD音.Size = New System.Drawing.Size(75, 16)
        Me.Chk_GD音.TabIndex = 13
        Me.Chk_GD音.Text = "音を鳴らす"
        Me.Chk_GD音.UseVisualStyleBackColor = True
        '
        'Chk_GDポップアップ
        '
        Me.Chk_GDポップアップ.AutoSize = True
        Me.Chk_GDポップアップ.Location = New System.Drawing.Point(17, 19)
        Me.Chk_GDポップアップ.Name = "Chk_GDポップアップ"
        Me.Chk_GDポップアップ.Size = New System.Drawing.Size(144, 16)
        Me.Chk_GDポップアップ.TabIndex = 12
        Me.Chk_GDポップアップ.Text = "更新時にポップアップ表示"
        Me.Chk_GDポップアップ.UseVisualStyleBackColor = True
        '
        'Tab_IIDX
        '
        Me.Tab_IIDX.Controls.Add(Me.Gb_IIDXer)
        Me.Tab_IIDX.Controls.Add(Me.Gb_IIDXポップアップ)
        Me.Tab_IIDX.Location = New System.Drawing.Point(4, 22)
        Me.Tab_IIDX.Name = "Tab_IIDX"
        Me.Tab_IIDX.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_IIDX.Size = New System.Drawing.Size(334, 317)
        Me.Tab_IIDX.TabIndex = 3
        Me.Tab_IIDX.Text = "IIDX26"
        Me.Tab_IIDX.UseVisualStyleBackColor = True
        '
        'Gb_IIDXer
        '
        Me.Gb_IIDXer.Controls.Add(Me.Lbl_IIDXtips02)
        Me.Gb_IIDXer.Controls.Add(Me.Link_IIDXFollow)
        Me.Gb_IIDXer.Controls.Add(Me.Lbl_IIDXtips01)
        Me.Gb_IIDXer.Location = New System.Drawing.Point(15, 15)
        Me.Gb_IIDXer.Name = "Gb_IIDXer"
        Me.Gb_IIDXer.Size = New System.Drawing.Size(304, 222)
        Me.Gb_IIDXer.TabIndex = 15
        Me.Gb_IIDXer.TabStop = False
        Me.Gb_IIDXer.Text = "プレイヤーの登録"
        '
        'Lbl_IIDXtips02
        '
        Me.Lbl_IIDXtips02.AutoSize = True
        Me.Lbl_IIDXtips02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_IIDXtips02.Location = New System.Drawing.Point(15, 72)
        Me.Lbl_IIDXtips02.Name = "Lbl_IIDXtips02"
        Me.Lbl_IIDXtips02.Size = New System.Drawing.Size(206, 12)
        Me.Lbl_IIDXtips02.TabIndex = 14
        Me.Lbl_IIDXtips02.Text = "※注意: ライバルは監視対象になりません。"
        '
        'Link_IIDXFollow
        '
        Me.Link_IIDXFollow.AutoSize = True
        Me.Link_IIDXFollow.DisabledLinkColor = System.Drawing.SystemColors.Control
        Me.Link_IIDXFollow.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Link_IIDXFollow.Location = New System.Drawing.Point(15, 96)
        Me.Link_IIDXFollow.Name = "Link_IIDXFollow"
        Me.Link_IIDXFollow.Size = New System.Drawing.Size(74, 12)
        Me.Link_IIDXFollow.TabIndex = 11
        Me.Link_IIDXFollow.TabStop = True
        Me.Link_IIDXFollow.Text = "フォローリストへ"
        '
        'Lbl_IIDXtips01
        '
        Me.Lbl_IIDXtips01.AutoSize = True
        Me.Lbl_IIDXtips01.Location = New System.Drawing.Point(15, 24)
        Me.Lbl_IIDXtips01.Name = "Lbl_IIDXtips01"
        Me.Lbl_IIDXtips01.Size = New System.Drawing.Size(220, 36)
        Me.Lbl_IIDXtips01.TabIndex = 13
        Me.Lbl_IIDXtips01.Text = "フォロー相手が自動的に監視対象となります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "GATEでフォロ" & _
            "ー登録を行ってください。"
        '
        'Gb_IIDXポップアップ
        '
        Me.Gb_IIDXポップアップ.Controls.Add(Me.Chk_IIDX音)
        Me.Gb_IIDXポップアップ.Controls.Add(Me.Chk_IIDXポップアップ)
        Me.Gb_IIDXポップアップ.Location = New System.Drawing.Point(15, 248)
        Me.Gb_IIDXポップアップ.Name = "Gb_IIDXポップアップ"
        Me.Gb_IIDXポップアップ.Size = New System.Drawing.Size(304, 47)
        Me.Gb_IIDXポップアップ.TabIndex = 14
        Me.Gb_IIDXポップアップ.TabStop = False
        Me.Gb_IIDXポップアップ.Text = "ポップアップ"
        '
        'Chk_IIDX音
        '
        Me.Chk_IIDX音.AutoSize = True
        Me.Chk_IIDX音.Location = New System.Drawing.Point(179, 19)
        Me.Chk_IIDX音.Name = "Chk_IIDX音"
        Me.Chk_IIDX音.Size = New System.Drawing.Size(75, 16)
        Me.Chk_IIDX音.TabIndex = 13
        Me.Chk_IIDX音.Text = "音を鳴らす"
        Me.Chk_IIDX音.UseVisualStyleBackColor = True
        '
        'Chk_IIDXポップアップ
        '
        Me.Chk_IIDXポップアップ.AutoSize = True
        Me.Chk_IIDXポップアップ.Location = New System.Drawing.Point(17, 19)
        Me.Chk_IIDXポップアップ.Name = "Chk_IIDXポップアップ"
        Me.Chk_IIDXポップアップ.Size = New System.Drawing.Size(144, 16)
        Me.Chk_IIDXポップアップ.TabIndex = 12
        Me.Chk_IIDXポップアップ.Text = "更新時にポップアップ表示"
        Me.Chk_IIDXポップアップ.UseVisualStyleBackColor = True
        '
        'Tab_LR2
        '
        Me.Tab_LR2.Controls.Add(Me.Gb_LR2ポップアップ)
        Me.Tab_LR2.Controls.Add(Me.Gb_LR2プレイヤー)
        Me.Tab_LR2.Location = New System.Drawing.Point(4, 22)
        Me.Tab_LR2.Name = "Tab_LR2"
        Me.Tab_LR2.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_LR2.Size = New System.Drawing.Size(334, 317)
        Me.Tab_LR2.TabIndex = 4
        Me.Tab_LR2.Text = "LR2"
        Me.Tab_LR2.UseVisualStyleBackColor = True
        '
        'Gb_LR2ポップアップ
        '
        Me.Gb_LR2ポップアップ.Controls.Add(Me.Chk_LR2音)
        Me.Gb_LR2ポップアップ.Controls.Add(Me.Chk_LR2ポップアップ)
        Me.Gb_LR2ポップアップ.Location = New System.Drawing.Point(15, 248)
        Me.Gb_LR2ポップアップ.Name = "Gb_LR2ポップアップ"
        Me.Gb_LR2ポップアップ.Size = New System.Drawing.Size(304, 47)
        Me.Gb_LR2ポップアップ.TabIndex = 13
        Me.Gb_LR2ポップアップ.TabStop = False
        Me.Gb_LR2ポップアップ.Text = "ポップアップ"
        '
        'Chk_LR2音
        '
        Me.Chk_LR2音.AutoSize = True
        Me.Chk_LR2音.Location = New System.Drawing.Point(179, 19)
        Me.Chk_LR2音.Name = "Chk_LR2音"
        Me.Chk_LR2音.Size = New System.Drawing.Size(75, 16)
        Me.Chk_LR2音.TabIndex = 1
        Me.Chk_LR2音.Text = "音を鳴らす"
        Me.Chk_LR2音.UseVisualStyleBackColor = True
        '
        'Chk_LR2ポップアップ
        '
        Me.Chk_LR2ポップアップ.AutoSize = True
        Me.Chk_LR2ポップアップ.Location = New System.Drawing.Point(17, 19)
        Me.Chk_LR2ポップアップ.Name = "Chk_LR2ポップアップ"
        Me.Chk_LR2ポップアップ.Size = New System.Drawing.Size(144, 16)
        Me.Chk_LR2ポップアップ.TabIndex = 0
        Me.Chk_LR2ポップアップ.Text = "更新時にポップアップ表示"
        Me.Chk_LR2ポップアップ.UseVisualStyleBackColor = True
        '
        'Gb_LR2プレイヤー
        '
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Label2)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Lbl_LR2er09)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Txt_LR2er09)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Lbl_LR2er10)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Txt_LR2er10)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Lbl_LR2er07)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Txt_LR2er07)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Lbl_LR2er08)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Txt_LR2er08)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Lbl_LR2er06)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Txt_LR2er06)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Lbl_LR2er04)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Txt_LR2er04)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Lbl_LR2er05)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Txt_LR2er05)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Label9)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Lbl_LR2er02)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Txt_LR2er02)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Lbl_LR2er03)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Txt_LR2er03)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Lbl_LR2er01)
        Me.Gb_LR2プレイヤー.Controls.Add(Me.Txt_LR2er01)
        Me.Gb_LR2プレイヤー.Location = New System.Drawing.Point(15, 15)
        Me.Gb_LR2プレイヤー.Name = "Gb_LR2プレイヤー"
        Me.Gb_LR2プレイヤー.Size = New System.Drawing.Size(304, 222)
        Me.Gb_LR2プレイヤー.TabIndex = 12
        Me.Gb_LR2プレイヤー.TabStop = False
        Me.Gb_LR2プレイヤー.Text = "プレイヤーの登録"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 162)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(235, 12)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "※LR2のアカウントを持っていなくても利用できます"
        '
        'Lbl_LR2er09
        '
        Me.Lbl_LR2er09.AutoSize = True
        Me.Lbl_LR2er09.Location = New System.Drawing.Point(164, 91)
        Me.Lbl_LR2er09.Name = "Lbl_LR2er09"
        Me.Lbl_LR2er09.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_LR2er09.TabIndex = 26
        Me.Lbl_LR2er09.Text = "9人目"
        '
        'Txt_LR2er09
        '
        Me.Txt_LR2er09.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_LR2er09.Location = New System.Drawing.Point(211, 88)
        Me.Txt_LR2er09.MaxLength = 8
        Me.Txt_LR2er09.Name = "Txt_LR2er09"
        Me.Txt_LR2er09.Size = New System.Drawing.Size(67, 19)
        Me.Txt_LR2er09.TabIndex = 16
        Me.Txt_LR2er09.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_LR2er10
        '
        Me.Lbl_LR2er10.AutoSize = True
        Me.Lbl_LR2er10.Location = New System.Drawing.Point(158, 112)
        Me.Lbl_LR2er10.Name = "Lbl_LR2er10"
        Me.Lbl_LR2er10.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_LR2er10.TabIndex = 24
        Me.Lbl_LR2er10.Text = "10人目"
        '
        'Txt_LR2er10
        '
        Me.Txt_LR2er10.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_LR2er10.Location = New System.Drawing.Point(211, 109)
        Me.Txt_LR2er10.MaxLength = 8
        Me.Txt_LR2er10.Name = "Txt_LR2er10"
        Me.Txt_LR2er10.Size = New System.Drawing.Size(67, 19)
        Me.Txt_LR2er10.TabIndex = 17
        Me.Txt_LR2er10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_LR2er07
        '
        Me.Lbl_LR2er07.AutoSize = True
        Me.Lbl_LR2er07.Location = New System.Drawing.Point(164, 49)
        Me.Lbl_LR2er07.Name = "Lbl_LR2er07"
        Me.Lbl_LR2er07.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_LR2er07.TabIndex = 22
        Me.Lbl_LR2er07.Text = "7人目"
        '
        'Txt_LR2er07
        '
        Me.Txt_LR2er07.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_LR2er07.Location = New System.Drawing.Point(211, 46)
        Me.Txt_LR2er07.MaxLength = 8
        Me.Txt_LR2er07.Name = "Txt_LR2er07"
        Me.Txt_LR2er07.Size = New System.Drawing.Size(67, 19)
        Me.Txt_LR2er07.TabIndex = 14
        Me.Txt_LR2er07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_LR2er08
        '
        Me.Lbl_LR2er08.AutoSize = True
        Me.Lbl_LR2er08.Location = New System.Drawing.Point(164, 70)
        Me.Lbl_LR2er08.Name = "Lbl_LR2er08"
        Me.Lbl_LR2er08.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_LR2er08.TabIndex = 20
        Me.Lbl_LR2er08.Text = "8人目"
        '
        'Txt_LR2er08
        '
        Me.Txt_LR2er08.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_LR2er08.Location = New System.Drawing.Point(211, 67)
        Me.Txt_LR2er08.MaxLength = 8
        Me.Txt_LR2er08.Name = "Txt_LR2er08"
        Me.Txt_LR2er08.Size = New System.Drawing.Size(67, 19)
        Me.Txt_LR2er08.TabIndex = 15
        Me.Txt_LR2er08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_LR2er06
        '
        Me.Lbl_LR2er06.AutoSize = True
        Me.Lbl_LR2er06.Location = New System.Drawing.Point(164, 28)
        Me.Lbl_LR2er06.Name = "Lbl_LR2er06"
        Me.Lbl_LR2er06.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_LR2er06.TabIndex = 18
        Me.Lbl_LR2er06.Text = "6人目"
        '
        'Txt_LR2er06
        '
        Me.Txt_LR2er06.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_LR2er06.Location = New System.Drawing.Point(211, 25)
        Me.Txt_LR2er06.MaxLength = 8
        Me.Txt_LR2er06.Name = "Txt_LR2er06"
        Me.Txt_LR2er06.Size = New System.Drawing.Size(67, 19)
        Me.Txt_LR2er06.TabIndex = 13
        Me.Txt_LR2er06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_LR2er04
        '
        Me.Lbl_LR2er04.AutoSize = True
        Me.Lbl_LR2er04.Location = New System.Drawing.Point(15, 91)
        Me.Lbl_LR2er04.Name = "Lbl_LR2er04"
        Me.Lbl_LR2er04.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_LR2er04.TabIndex = 16
        Me.Lbl_LR2er04.Text = "4人目"
        '
        'Txt_LR2er04
        '
        Me.Txt_LR2er04.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_LR2er04.Location = New System.Drawing.Point(62, 88)
        Me.Txt_LR2er04.MaxLength = 8
        Me.Txt_LR2er04.Name = "Txt_LR2er04"
        Me.Txt_LR2er04.Size = New System.Drawing.Size(67, 19)
        Me.Txt_LR2er04.TabIndex = 11
        Me.Txt_LR2er04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_LR2er05
        '
        Me.Lbl_LR2er05.AutoSize = True
        Me.Lbl_LR2er05.Location = New System.Drawing.Point(15, 112)
        Me.Lbl_LR2er05.Name = "Lbl_LR2er05"
        Me.Lbl_LR2er05.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_LR2er05.TabIndex = 14
        Me.Lbl_LR2er05.Text = "5人目"
        '
        'Txt_LR2er05
        '
        Me.Txt_LR2er05.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_LR2er05.Location = New System.Drawing.Point(62, 109)
        Me.Txt_LR2er05.MaxLength = 8
        Me.Txt_LR2er05.Name = "Txt_LR2er05"
        Me.Txt_LR2er05.Size = New System.Drawing.Size(67, 19)
        Me.Txt_LR2er05.TabIndex = 12
        Me.Txt_LR2er05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 141)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 12)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "※LR2IDを入力"
        '
        'Lbl_LR2er02
        '
        Me.Lbl_LR2er02.AutoSize = True
        Me.Lbl_LR2er02.Location = New System.Drawing.Point(15, 49)
        Me.Lbl_LR2er02.Name = "Lbl_LR2er02"
        Me.Lbl_LR2er02.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_LR2er02.TabIndex = 11
        Me.Lbl_LR2er02.Text = "2人目"
        '
        'Txt_LR2er02
        '
        Me.Txt_LR2er02.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_LR2er02.Location = New System.Drawing.Point(62, 46)
        Me.Txt_LR2er02.MaxLength = 8
        Me.Txt_LR2er02.Name = "Txt_LR2er02"
        Me.Txt_LR2er02.Size = New System.Drawing.Size(67, 19)
        Me.Txt_LR2er02.TabIndex = 9
        Me.Txt_LR2er02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_LR2er03
        '
        Me.Lbl_LR2er03.AutoSize = True
        Me.Lbl_LR2er03.Location = New System.Drawing.Point(15, 70)
        Me.Lbl_LR2er03.Name = "Lbl_LR2er03"
        Me.Lbl_LR2er03.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_LR2er03.TabIndex = 9
        Me.Lbl_LR2er03.Text = "3人目"
        '
        'Txt_LR2er03
        '
        Me.Txt_LR2er03.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_LR2er03.Location = New System.Drawing.Point(62, 67)
        Me.Txt_LR2er03.MaxLength = 8
        Me.Txt_LR2er03.Name = "Txt_LR2er03"
        Me.Txt_LR2er03.Size = New System.Drawing.Size(67, 19)
        Me.Txt_LR2er03.TabIndex = 10
        Me.Txt_LR2er03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_LR2er01
        '
        Me.Lbl_LR2er01.AutoSize = True
        Me.Lbl_LR2er01.Location = New System.Drawing.Point(15, 28)
        Me.Lbl_LR2er01.Name = "Lbl_LR2er01"
        Me.Lbl_LR2er01.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_LR2er01.TabIndex = 4
        Me.Lbl_LR2er01.Text = "1人目"
        '
        'Txt_LR2er01
        '
        Me.Txt_LR2er01.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_LR2er01.Location = New System.Drawing.Point(62, 25)
        Me.Txt_LR2er01.MaxLength = 8
        Me.Txt_LR2er01.Name = "Txt_LR2er01"
        Me.Txt_LR2er01.Size = New System.Drawing.Size(67, 19)
        Me.Txt_LR2er01.TabIndex = 8
        Me.Txt_LR2er01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Btn_キャンセル
        '
        Me.Btn_キャンセル.Location = New System.Drawing.Point(255, 359)
        Me.Btn_キャンセル.Name = "Btn_キャンセル"
        Me.Btn_キャンセル.Size = New System.Drawing.Size(94, 27)
        Me.Btn_キャンセル.TabIndex = 4
        Me.Btn_キャンセル.Text = "キャンセル"
        Me.Btn_キャンセル.UseVisualStyleBackColor = True
        '
        'Btn_OK
        '
        Me.Btn_OK.Location = New System.Drawing.Point(155, 359)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(94, 27)
        Me.Btn_OK.TabIndex = 3
        Me.Btn_OK.Text = "OK"
        Me.Btn_OK.UseVisualStyleBackColor = True
        '
        'Frm_設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(357, 392)
        Me.Controls.Add(Me.Btn_OK)
        Me.Controls.Add(Me.Btn_キャンセル)
        Me.Controls.Add(Me.Tab_設定)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_設定"
        Me.ShowIcon = False
        Me.Text = "設定"
        Me.Tab_設定.ResumeLayout(False)
        Me.Tab_全般.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Gb_Windows.ResumeLayout(False)
        Me.Gb_Windows.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Tab_DDR.ResumeLayout(False)
        Me.Gb_DDRポップアップ.ResumeLayout(False)
        Me.Gb_DDRポップアップ.PerformLayout()
        Me.Gb_DDRer.ResumeLayout(False)
        Me.Gb_DDRer.PerformLayout()
        Me.Tab_ギタドラ.ResumeLayout(False)
        Me.Gb_GDプレイヤー.ResumeLayout(False)
        Me.Gb_GDプレイヤー.PerformLayout()
        Me.Gb_GDポップアップ.ResumeLayout(False)
        Me.Gb_GDポップアップ.PerformLayout()
        Me.Tab_IIDX.ResumeLayout(False)
        Me.Gb_IIDXer.ResumeLayout(False)
        Me.Gb_IIDXer.PerformLayout()
        Me.Gb_IIDXポップアップ.ResumeLayout(False)
        Me.Gb_IIDXポップアップ.PerformLayout()
        Me.Tab_LR2.ResumeLayout(False)
        Me.Gb_LR2ポップアップ.ResumeLayout(False)
        Me.Gb_LR2ポップアップ.PerformLayout()
        Me.Gb_LR2プレイヤー.ResumeLayout(False)
        Me.Gb_LR2プレイヤー.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Tab_設定 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_全般 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_DDR As System.Windows.Forms.TabPage
    Friend WithEvents Tab_ギタドラ As System.Windows.Forms.TabPage
    Friend WithEvents Gb_DDRer As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_DDRer02 As System.Windows.Forms.Label
    Friend WithEvents Txt_DDRer02 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DDRer03 As System.Windows.Forms.Label
    Friend WithEvents Txt_DDRer03 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DDRer01 As System.Windows.Forms.Label
    Friend WithEvents Txt_DDRer01 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DDRtips01 As System.Windows.Forms.Label
    Friend WithEvents Lbl_DDRer09 As System.Windows.Forms.Label
    Friend WithEvents Txt_DDRer09 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DDRer10 As System.Windows.Forms.Label
    Friend WithEvents Txt_DDRer10 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DDRer07 As System.Windows.Forms.Label
    Friend WithEvents Txt_DDRer07 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DDRer08 As System.Windows.Forms.Label
    Friend WithEvents Txt_DDRer08 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DDRer06 As System.Windows.Forms.Label
    Friend WithEvents Txt_DDRer06 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DDRer04 As System.Windows.Forms.Label
    Friend WithEvents Txt_DDRer04 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DDRer05 As System.Windows.Forms.Label
    Friend WithEvents Txt_DDRer05 As System.Windows.Forms.TextBox
    Friend WithEvents Gb_DDRポップアップ As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_DDRポップアップ As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_キャンセル As System.Windows.Forms.Button
    Friend WithEvents Btn_OK As System.Windows.Forms.Button
    Friend WithEvents Gb_GDポップアップ As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_GDポップアップ As System.Windows.Forms.CheckBox
    Friend WithEvents Gb_GDプレイヤー As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_GDtips01 As System.Windows.Forms.Label
    Friend WithEvents Tab_IIDX As System.Windows.Forms.TabPage
    Friend WithEvents Link_GDrival As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_巡回Tips As System.Windows.Forms.Label
    Friend WithEvents Lbl_巡回インターバル As System.Windows.Forms.Label
    Friend WithEvents Txt_巡回インターバル As System.Windows.Forms.TextBox
    Friend WithEvents Chk_メンテスルー As System.Windows.Forms.CheckBox
    Friend WithEvents Gb_Windows As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_起動時に開く As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_最小化で起動 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_閉じるで最小化 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_イベントログ表示 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_自動監視スタート As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_DDR音 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_GD音 As System.Windows.Forms.CheckBox
    Friend WithEvents Radio_DDRerList As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_DDRerGATE As System.Windows.Forms.RadioButton
    Friend WithEvents Tab_LR2 As System.Windows.Forms.TabPage
    Friend WithEvents Gb_IIDXer As System.Windows.Forms.GroupBox
    Friend WithEvents Link_IIDXFollow As System.Windows.Forms.LinkLabel
    Friend WithEvents Lbl_IIDXtips01 As System.Windows.Forms.Label
    Friend WithEvents Gb_IIDXポップアップ As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_IIDX音 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_IIDXポップアップ As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_IIDXtips02 As System.Windows.Forms.Label
    Friend WithEvents Gb_LR2ポップアップ As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_LR2音 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_LR2ポップアップ As System.Windows.Forms.CheckBox
    Friend WithEvents Gb_LR2プレイヤー As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_LR2er09 As System.Windows.Forms.Label
    Friend WithEvents Txt_LR2er09 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_LR2er10 As System.Windows.Forms.Label
    Friend WithEvents Txt_LR2er10 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_LR2er07 As System.Windows.Forms.Label
    Friend WithEvents Txt_LR2er07 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_LR2er08 As System.Windows.Forms.Label
    Friend WithEvents Txt_LR2er08 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_LR2er06 As System.Windows.Forms.Label
    Friend WithEvents Txt_LR2er06 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_LR2er04 As System.Windows.Forms.Label
    Friend WithEvents Txt_LR2er04 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_LR2er05 As System.Windows.Forms.Label
    Friend WithEvents Txt_LR2er05 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Lbl_LR2er02 As System.Windows.Forms.Label
    Friend WithEvents Txt_LR2er02 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_LR2er03 As System.Windows.Forms.Label
    Friend WithEvents Txt_LR2er03 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_LR2er01 As System.Windows.Forms.Label
    Friend WithEvents Txt_LR2er01 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_ポップアップ自動消去 As System.Windows.Forms.CheckBox
End Class
