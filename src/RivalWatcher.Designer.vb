<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RivalWatcher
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RivalWatcher))
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Btn_今すぐ巡回 = New System.Windows.Forms.Button()
        Me.Btn_GATEログイン = New System.Windows.Forms.Button()
        Me.Btn_設定 = New System.Windows.Forms.Button()
        Me.Lb_EventLog = New System.Windows.Forms.ListBox()
        Me.Btn_GATEログアウト = New System.Windows.Forms.Button()
        Me.Lv_Activity = New System.Windows.Forms.ListView()
        Me.Column0 = DirectCast(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Column1 = DirectCast(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Column2 = DirectCast(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Column3 = DirectCast(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Column4 = DirectCast(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.Status_GATEログインName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status_GATEログイン = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status_余白1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status_監視状態Name = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status_監視状態 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status_余白2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status_次の更新Name = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status_次の更新 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status_秒 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status_余白3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status_最終更新Name = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status_最終更新 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status_余白4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status_イベントログ = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status_バージョン情報 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Lbl_EventLog = New System.Windows.Forms.Label()
        Me.Btn_監視切替 = New System.Windows.Forms.Button()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Menu_タスクメニュー = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Menu_監視切替 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_終了 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Btn_終了 = New System.Windows.Forms.Button()
        Me.Btn_Tweet = New System.Windows.Forms.Button()
        Me.Btn_ShowBrowser = New System.Windows.Forms.Button()
        Me.StatusBar.SuspendLayout()
        Me.Menu_タスクメニュー.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer
        '
        Me.Timer.Interval = 1000
        '
        'Btn_今すぐ巡回
        '
        Me.Btn_今すぐ巡回.Enabled = False
        Me.Btn_今すぐ巡回.Location = New System.Drawing.Point(313, 6)
        Me.Btn_今すぐ巡回.Name = "Btn_今すぐ巡回"
        Me.Btn_今すぐ巡回.Size = New System.Drawing.Size(89, 29)
        Me.Btn_今すぐ巡回.TabIndex = 24
        Me.Btn_今すぐ巡回.Text = "今すぐ更新"
        Me.Btn_今すぐ巡回.UseVisualStyleBackColor = True
        '
        'Btn_GATEログイン
        '
        Me.Btn_GATEログイン.Enabled = False
        Me.Btn_GATEログイン.Location = New System.Drawing.Point(14, 6)
        Me.Btn_GATEログイン.Name = "Btn_GATEログイン"
        Me.Btn_GATEログイン.Size = New System.Drawing.Size(89, 29)
        Me.Btn_GATEログイン.TabIndex = 21
        Me.Btn_GATEログイン.Text = "GATEログイン"
        Me.Btn_GATEログイン.UseVisualStyleBackColor = True
        '
        'Btn_設定
        '
        Me.Btn_設定.Location = New System.Drawing.Point(422, 6)
        Me.Btn_設定.Name = "Btn_設定"
        Me.Btn_設定.Size = New System.Drawing.Size(69, 29)
        Me.Btn_設定.TabIndex = 42
        Me.Btn_設定.Text = "設定"
        Me.Btn_設定.UseVisualStyleBackColor = True
        '
        'Lb_EventLog
        '
        Me.Lb_EventLog.FormattingEnabled = True
        Me.Lb_EventLog.ItemHeight = 12
        Me.Lb_EventLog.Location = New System.Drawing.Point(1, 381)
        Me.Lb_EventLog.Name = "Lb_EventLog"
        Me.Lb_EventLog.Size = New System.Drawing.Size(792, 112)
        Me.Lb_EventLog.TabIndex = 1
        Me.Lb_EventLog.Visible = False
        '
        'Btn_GATEログアウト
        '
        Me.Btn_GATEログアウト.Enabled = False
        Me.Btn_GATEログアウト.Location = New System.Drawing.Point(109, 6)
        Me.Btn_GATEログアウト.Name = "Btn_GATEログアウト"
        Me.Btn_GATEログアウト.Size = New System.Drawing.Size(89, 29)
        Me.Btn_GATEログアウト.TabIndex = 22
        Me.Btn_GATEログアウト.Text = "GATEログアウト"
        Me.Btn_GATEログアウト.UseVisualStyleBackColor = True
        '
        'Lv_Activity
        '
        Me.Lv_Activity.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Column0, Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.Lv_Activity.FullRowSelect = True
        Me.Lv_Activity.Location = New System.Drawing.Point(1, 41)
        Me.Lv_Activity.Name = "Lv_Activity"
        Me.Lv_Activity.Size = New System.Drawing.Size(792, 313)
        Me.Lv_Activity.TabIndex = 47
        Me.Lv_Activity.UseCompatibleStateImageBehavior = False
        Me.Lv_Activity.View = System.Windows.Forms.View.Details
        '
        'Column0
        '
        Me.Column0.Text = ""
        Me.Column0.Width = 25
        '
        'Column1
        '
        Me.Column1.Text = "更新日時"
        Me.Column1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Column1.Width = 120
        '
        'Column2
        '
        Me.Column2.Text = "機種"
        Me.Column2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Column2.Width = 40
        '
        'Column3
        '
        Me.Column3.Text = "カードネーム"
        Me.Column3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Column3.Width = 90
        '
        'Column4
        '
        Me.Column4.Text = "できごと"
        Me.Column4.Width = 500
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Status_GATEログインName, Me.Status_GATEログイン, Me.Status_余白1, Me.Status_監視状態Name, Me.Status_監視状態, Me.Status_余白2, Me.Status_次の更新Name, Me.Status_次の更新, Me.Status_秒, Me.Status_余白3, Me.Status_最終更新Name, Me.Status_最終更新, Me.Status_余白4, Me.Status_イベントログ, Me.Status_バージョン情報})
        Me.StatusBar.Location = New System.Drawing.Point(0, 494)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(794, 23)
        Me.StatusBar.TabIndex = 50
        Me.StatusBar.Text = "StatusStrip1"
        '
        'Status_GATEログインName
        '
        Me.Status_GATEログインName.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Status_GATEログインName.Name = "Status_GATEログインName"
        Me.Status_GATEログインName.Size = New System.Drawing.Size(73, 18)
        Me.Status_GATEログインName.Text = "GATEログイン:"
        '
        'Status_GATEログイン
        '
        Me.Status_GATEログイン.AutoSize = False
        Me.Status_GATEログイン.BackColor = System.Drawing.Color.Yellow
        Me.Status_GATEログイン.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Status_GATEログイン.Name = "Status_GATEログイン"
        Me.Status_GATEログイン.Size = New System.Drawing.Size(70, 18)
        Me.Status_GATEログイン.Text = "チェック中..."
        '
        'Status_余白1
        '
        Me.Status_余白1.AutoSize = False
        Me.Status_余白1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Status_余白1.Name = "Status_余白1"
        Me.Status_余白1.Size = New System.Drawing.Size(20, 18)
        '
        'Status_監視状態Name
        '
        Me.Status_監視状態Name.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Status_監視状態Name.Name = "Status_監視状態Name"
        Me.Status_監視状態Name.Size = New System.Drawing.Size(55, 18)
        Me.Status_監視状態Name.Text = "監視状態:"
        '
        'Status_監視状態
        '
        Me.Status_監視状態.AutoSize = False
        Me.Status_監視状態.BackColor = System.Drawing.Color.Red
        Me.Status_監視状態.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Status_監視状態.ForeColor = System.Drawing.Color.White
        Me.Status_監視状態.Name = "Status_監視状態"
        Me.Status_監視状態.Size = New System.Drawing.Size(70, 18)
        Me.Status_監視状態.Text = "停止"
        '
        'Status_余白2
        '
        Me.Status_余白2.AutoSize = False
        Me.Status_余白2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Status_余白2.Name = "Status_余白2"
        Me.Status_余白2.Size = New System.Drawing.Size(20, 18)
        '
        'Status_次の更新Name
        '
        Me.Status_次の更新Name.AutoSize = False
        Me.Status_次の更新Name.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Status_次の更新Name.Name = "Status_次の更新Name"
        Me.Status_次の更新Name.Size = New System.Drawing.Size(88, 18)
        Me.Status_次の更新Name.Text = "次の更新まであと"
        Me.Status_次の更新Name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Status_次の更新
        '
        Me.Status_次の更新.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Status_次の更新.Name = "Status_次の更新"
        Me.Status_次の更新.Size = New System.Drawing.Size(17, 18)
        Me.Status_次の更新.Text = "--"
        '
        'Status_秒
        '
        Me.Status_秒.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Status_秒.Name = "Status_秒"
        Me.Status_秒.Size = New System.Drawing.Size(17, 18)
        Me.Status_秒.Text = "秒"
        '
        'Status_余白3
        '
        Me.Status_余白3.AutoSize = False
        Me.Status_余白3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Status_余白3.Name = "Status_余白3"
        Me.Status_余白3.Size = New System.Drawing.Size(22, 18)
        Me.Status_余白3.Spring = True
        '
        'Status_最終更新Name
        '
        Me.Status_最終更新Name.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Status_最終更新Name.Name = "Status_最終更新Name"
        Me.Status_最終更新Name.Size = New System.Drawing.Size(55, 18)
        Me.Status_最終更新Name.Text = "最終更新:"
        '
        'Status_最終更新
        '
        Me.Status_最終更新.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Status_最終更新.Name = "Status_最終更新"
        Me.Status_最終更新.Size = New System.Drawing.Size(109, 18)
        Me.Status_最終更新.Text = "----/--/-- --:--:--"
        '
        'Status_余白4
        '
        Me.Status_余白4.AutoSize = False
        Me.Status_余白4.Name = "Status_余白4"
        Me.Status_余白4.Size = New System.Drawing.Size(22, 18)
        '
        'Status_イベントログ
        '
        Me.Status_イベントログ.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Status_イベントログ.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.Status_イベントログ.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Status_イベントログ.Name = "Status_イベントログ"
        Me.Status_イベントログ.Size = New System.Drawing.Size(63, 18)
        Me.Status_イベントログ.Text = "イベントログ"
        '
        'Status_バージョン情報
        '
        Me.Status_バージョン情報.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Status_バージョン情報.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.Status_バージョン情報.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Status_バージョン情報.Name = "Status_バージョン情報"
        Me.Status_バージョン情報.Size = New System.Drawing.Size(78, 18)
        Me.Status_バージョン情報.Text = "バージョン情報"
        '
        'Lbl_EventLog
        '
        Me.Lbl_EventLog.AutoSize = True
        Me.Lbl_EventLog.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Lbl_EventLog.Location = New System.Drawing.Point(12, 366)
        Me.Lbl_EventLog.Name = "Lbl_EventLog"
        Me.Lbl_EventLog.Size = New System.Drawing.Size(59, 12)
        Me.Lbl_EventLog.TabIndex = 51
        Me.Lbl_EventLog.Text = "イベントログ"
        Me.Lbl_EventLog.Visible = False
        '
        'Btn_監視切替
        '
        Me.Btn_監視切替.Enabled = False
        Me.Btn_監視切替.Location = New System.Drawing.Point(218, 6)
        Me.Btn_監視切替.Name = "Btn_監視切替"
        Me.Btn_監視切替.Size = New System.Drawing.Size(89, 29)
        Me.Btn_監視切替.TabIndex = 52
        Me.Btn_監視切替.Text = "監視スタート"
        Me.Btn_監視切替.UseVisualStyleBackColor = True
        '
        'NotifyIcon
        '
        Me.NotifyIcon.ContextMenuStrip = Me.Menu_タスクメニュー
        Me.NotifyIcon.Icon = CType(resources.GetObject("NotifyIcon.Icon"), System.Drawing.Icon)
        Me.NotifyIcon.Text = "RivalWatcher (停止)"
        '
        'Menu_タスクメニュー
        '
        Me.Menu_タスクメニュー.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_監視切替, Me.ToolStripSeparator1, Me.Menu_終了})
        Me.Menu_タスクメニュー.Name = "Menu_タスクメニュー"
        Me.Menu_タスクメニュー.Size = New System.Drawing.Size(133, 54)
        '
        'Menu_監視切替
        '
        Me.Menu_監視切替.Enabled = False
        Me.Menu_監視切替.Name = "Menu_監視切替"
        Me.Menu_監視切替.Size = New System.Drawing.Size(132, 22)
        Me.Menu_監視切替.Text = "監視スタート"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(129, 6)
        '
        'Menu_終了
        '
        Me.Menu_終了.Name = "Menu_終了"
        Me.Menu_終了.Size = New System.Drawing.Size(132, 22)
        Me.Menu_終了.Text = "終了"
        '
        'Btn_終了
        '
        Me.Btn_終了.Location = New System.Drawing.Point(698, 6)
        Me.Btn_終了.Name = "Btn_終了"
        Me.Btn_終了.Size = New System.Drawing.Size(84, 29)
        Me.Btn_終了.TabIndex = 54
        Me.Btn_終了.Text = "アプリを終了"
        Me.Btn_終了.UseVisualStyleBackColor = True
        '
        'Btn_Tweet
        '
        Me.Btn_Tweet.Image = CType(resources.GetObject("Btn_Tweet.Image"), System.Drawing.Image)
        Me.Btn_Tweet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Tweet.Location = New System.Drawing.Point(619, 6)
        Me.Btn_Tweet.Name = "Btn_Tweet"
        Me.Btn_Tweet.Size = New System.Drawing.Size(62, 29)
        Me.Btn_Tweet.TabIndex = 55
        Me.Btn_Tweet.Text = "Tweet"
        Me.Btn_Tweet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Tweet.UseVisualStyleBackColor = True
        '
        'Btn_ShowBrowser
        '
        Me.Btn_ShowBrowser.Location = New System.Drawing.Point(518, 9)
        Me.Btn_ShowBrowser.Name = "Btn_ShowBrowser"
        Me.Btn_ShowBrowser.Size = New System.Drawing.Size(84, 23)
        Me.Btn_ShowBrowser.TabIndex = 56
        Me.Btn_ShowBrowser.Text = "ShowBrowser"
        Me.Btn_ShowBrowser.UseVisualStyleBackColor = True
        Me.Btn_ShowBrowser.Visible = False
        '
        'RivalWatcher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 517)
        Me.Controls.Add(Me.Btn_ShowBrowser)
        Me.Controls.Add(Me.Btn_Tweet)
        Me.Controls.Add(Me.Btn_終了)
        Me.Controls.Add(Me.Btn_監視切替)
        Me.Controls.Add(Me.Lbl_EventLog)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.Lv_Activity)
        Me.Controls.Add(Me.Btn_GATEログアウト)
        Me.Controls.Add(Me.Lb_EventLog)
        Me.Controls.Add(Me.Btn_設定)
        Me.Controls.Add(Me.Btn_GATEログイン)
        Me.Controls.Add(Me.Btn_今すぐ巡回)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "RivalWatcher"
        Me.Text = "RivalWatcher - 音ゲーマー監視ツール"
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.Menu_タスクメニュー.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents Btn_今すぐ巡回 As System.Windows.Forms.Button
    Friend WithEvents Btn_GATEログイン As System.Windows.Forms.Button
    Friend WithEvents Btn_設定 As System.Windows.Forms.Button
    Friend WithEvents Lb_EventLog As System.Windows.Forms.ListBox
    Friend WithEvents Btn_GATEログアウト As System.Windows.Forms.Button
    Friend WithEvents Lv_Activity As System.Windows.Forms.ListView
    Friend WithEvents Column1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Column3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Column4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Column0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Column2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents Status_GATEログインName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status_GATEログイン As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status_監視状態Name As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status_監視状態 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status_余白1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status_余白2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status_最終更新Name As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status_最終更新 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status_余白3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status_次の更新Name As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status_次の更新 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status_秒 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status_余白4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status_イベントログ As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Lbl_EventLog As System.Windows.Forms.Label
    Friend WithEvents Btn_監視切替 As System.Windows.Forms.Button
    Friend WithEvents Status_バージョン情報 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents Menu_タスクメニュー As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Menu_監視切替 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_終了 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Btn_終了 As System.Windows.Forms.Button
    Friend WithEvents Btn_Tweet As System.Windows.Forms.Button
    Friend WithEvents Btn_ShowBrowser As System.Windows.Forms.Button

End Class
