' Runs the main window of the watcher: on load it checks for another running copy, reads or
' creates the settings, loads the saved activity rows, and decides how the window should start. On
' first show it points the embedded browser at the site's mypage, checks the login state, and may
' begin watching. While watching, Timer counts Status_次の更新 down and calls 巡回開始 at zero. 監視スタート and
' 監視ストップ keep the timer, status label, tray text, button and menu in step. The two Boolean fields
' carry state from Load to Shown, and from the event-log toggle to the resize logic.
Imports System
Imports System.IO

Public Class RivalWatcher
    ''' <summary>
    ''' Set in Load only when both start-minimized and close-to-tray are enabled; Shown hides the
    ''' form and clears it, so the tray start happens once.
    ''' </summary>
    Private タスクトレイ起動フラグ As Boolean
    ''' <summary>
    ''' Chooses which layout オブジェクトのサイズ調整 applies and which way a click on Status_イベントログ toggles.
    ''' </summary>
    Private イベントログ表示フラグ As Boolean

    'フォームが操作または閉じられたときのイベント
    Private Sub RivalWatcher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close can be turned into a tray hide; any other reason ends the process at
        ' once. A user close with tray storage off falls through and the form closes normally.
        If e.CloseReason = CloseReason.UserClosing Then
            If iniCloseToMinimize = True Then    'タスクトレイ格納が有効の場合
                ' Cancelling keeps the form and its Timer alive while hidden; double-clicking the
                ' tray icon is the way back.
                e.Cancel = True                 'フォームを閉じずに取り消し
                Me.WindowState = FormWindowState.Minimized
                Me.Visible = False
                NotifyIcon.Visible = True
                Exit Sub
            End If
        Else    '(アプリケーションまたは Windows が終了)
            Environment.Exit(0)
        End If
    End Sub

    Private Sub RivalWatcher_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'すでに起動されている場合、確認する
        Dim sProcessName As String = System.Diagnostics.Process.GetCurrentProcess.ProcessName
        ' The count includes this process, so more than one match means another copy with the same
        ' executable name is running.
        Dim myProcess() As System.Diagnostics.Process = Process.GetProcessesByName(sProcessName)
        If myProcess.Length > 1 Then
            If MessageBox.Show("すでに RivalWatcher を起動しています。" & vbLf & _
                               "やめといた方がいいと思いますが、構わず起動しますか？", _
                               "RivalWatcher", _
                               MessageBoxButtons.YesNo, _
                               MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.No Then
                Me.Close()
                ' Leaving here skips the settings load and save, so an abandoned start writes
                ' nothing.
                Exit Sub
            End If
        End If

        'IE のバージョンを変更
        WebBrowserのバージョンを変更()

        'Config.ini のロード
        If File.Exists(iniFileName) Then
            iniファイルからロード()
        Else
            EventLogAdd("Config.ini ファイルが見つかりませんでした")
            デフォルト値をロード()
            ' Defaults are written straight back, so the next start finds Config.ini.
            iniファイルにセーブ()
        End If

        'Latest.ini のロード
        If File.Exists(latestFileName) Then
            Latestをロード()
        Else
            EventLogAdd("Latest.ini ファイルが見つかりませんでした")
        End If

        'スタートアップに登録
        If iniStartUp = True Then
            スタートアップに登録()
        End If

        If iniMinimize = True Then
            ' Hiding to the tray has to wait for Shown, so only the flag is set here; without tray
            ' storage the window just starts minimized.
            If iniCloseToMinimize = True Then
                タスクトレイ起動フラグ = True
            Else
                Me.WindowState = FormWindowState.Minimized
            End If
        End If

        If iniEventLogView = True Then
            イベントログ表示()
        End If

        ' Activity is loaded last, after the settings and the event log visibility are in place.
        Activityをロード()
    End Sub

    Private Sub Activityをロード()
        '記録したアクティビティーをロード
        Dim [imports] As String
        Dim iStream As System.IO.StreamReader
        Try
            ' The whole file is read at once as Shift_JIS.
            iStream = New StreamReader(activityFileName, System.Text.Encoding.GetEncoding("shift_jis"))
            [imports] = iStream.ReadToEnd()
            iStream.Close()
        Catch ex As FileNotFoundException
            EventLogAdd("Activity.csv が見つからないので、できごとをロードできませんでした。")
            Exit Sub
        Catch ex2 As IOException
            EventLogAdd("Activity.csv がロックされているので、できごとをロードできませんでした。(Excelで開いてるんじゃね？)")
            Exit Sub
        Catch ex3 As UnauthorizedAccessException
            EventLogAdd("Activity.csv のアクセスに必要な許可がないので、できごとをロードできませんでした。")
            Exit Sub
        End Try
        ' Lines split on CRLF only. Empty lines are skipped, including the one after a trailing
        ' newline. Fields split on every comma with no quoting. Each row needs at least five
        ' fields or vals(4) throws. For "a,b,c,d,e" the five values pass in order, and any extra
        ' fields are ignored.
        Dim lines() = Split([imports], vbCrLf)
        Dim str As String
        Dim vals() As String

        For Each str In lines
            '1行ずつ処理
            If str = "" Then
            Else
                vals = Split(str, ",")
                ActivityAdd(vals(0), vals(1), vals(2), vals(3), vals(4), True)
            End If
        Next
    End Sub

    Private Sub RivalWatcher_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        'フォームをリサイズしたときのイベント
        オブジェクトのサイズ調整()
    End Sub

    Private Sub オブジェクトのサイズ調整()
        'オブジェクトのサイズ調整(リサイズ時に使用)
        Lv_Activity.Width = Me.Width - 18
        Lb_EventLog.Width = Me.Width - 18
        If イベントログ表示フラグ = True Then
            Lv_Activity.Height = Me.Height - 243
            Lbl_EventLog.Top = Me.Height - 190
            Lb_EventLog.Top = Me.Height - 175
        Else
            Lv_Activity.Height = Me.Height - 104
        End If

        'ステータスバーのコントロールの表示/非表示
        If Me.Width < 785 Then
            Status_最終更新Name.Visible = False
        Else
            Status_最終更新Name.Visible = True
        End If
        
        If Me.Width < 730 Then
            Status_最終更新.Visible = False
        Else
            Status_最終更新.Visible = True
        End If

        If Me.Width < 601 Then
            Status_イベントログ.Visible = False
        Else
            Status_イベントログ.Visible = True
        End If

        If Me.Width < 538 Then
            Status_バージョン情報.Visible = False
        Else
            Status_バージョン情報.Visible = True
        End If

    End Sub

    Private Sub RivalWatcher_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'フォームの表示
        If タスクトレイ起動フラグ = True Then
            Me.WindowState = FormWindowState.Minimized
            Me.Visible = False
            NotifyIcon.Visible = True
            タスクトレイ起動フラグ = False
        End If

        ' Suppresses script error dialogs from the embedded page so they cannot block an
        ' unattended window.
        WebBrowser.GateBrowser.ScriptErrorsSuppressed = True

        WebBrowser.GateBrowser.Navigate("https://p.eagate.573.jp/gate/p/mypage/index.html")
        ログイン状態判定(True, "")

        ' Auto-start depends only on the label text left by ログイン状態判定, either "OK" or "OK(メンテ中)".
        If iniAutoStart = True And (Status_GATEログイン.Text = "OK" Or Status_GATEログイン.Text = "OK(メンテ中)") Then
            監視スタート()
        End If
    End Sub

    Private Sub btn_今すぐ巡回_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_今すぐ巡回.Click
        'ボタンのクリックイベント
        巡回開始()
    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        'タイマーのTickイベント

        Status_次の更新.Text = Status_次の更新.Text - 1
        If Status_次の更新.Text = 0 Then
            ' With iniMainteThrough on, any tick reaching zero between 05:00 and 06:59 local time
            ' skips the round, but the count is still reset.
            If iniMainteThrough = True And (System.DateTime.Now.Hour = 5 Or System.DateTime.Now.Hour = 6) Then
                EventLogAdd("現在メンテナンス時間のため、自動巡回しませんでした。")
            Else
                巡回開始()
            End If

            Status_次の更新.Text = iniInterval  'カウントをリセット
        End If

    End Sub

    Private Sub btn_GATEログイン_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_GATEログイン.Click
        WebBrowser.GateBrowser.Navigate("https://p.eagate.573.jp/gate/p/mypage/index.html")
        EventLogAdd("ユーザーのGATEログインを待機中...")
        WebBrowser.Show()
        ' Enables the browser form's own timer, which handles the wait for the user's login.
        WebBrowser.Timer.Enabled = True
    End Sub

    Private Sub Btn_監視切替_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_監視切替.Click
        監視切替()
    End Sub

    Private Sub 監視切替()

        ' Direction is read from the label text, so any text other than "停止" counts as watching.
        If Status_監視状態.Text = "停止" Then
            監視スタート()
        Else
            Call 監視ストップ()
        End If

    End Sub

    Public Sub 監視スタート()
        Timer.Enabled = True

        ' The first round comes five ticks after starting, whatever iniInterval is; later rounds
        ' use iniInterval from the reset in Timer_Tick.
        Status_次の更新.Text = 5    '強制的に次の更新をセット
        Status_監視状態.Text = "監視中!!"
        NotifyIcon.Text = "RivalWatcher (監視中)"
        Status_監視状態.ForeColor = Color.FromArgb(0, 0, 0)
        Status_監視状態.BackColor = Color.FromArgb(0, 255, 0)
        Btn_監視切替.Text = "監視ストップ"
        Menu_監視切替.Text = "監視ストップ"
        ' Logout stays disabled while watching; 監視ストップ re-enables it only when the login label
        ' reads OK.
        Btn_GATEログアウト.Enabled = False

        EventLogAdd("音ゲーマー監視開始")
    End Sub

    Public Sub 監視ストップ()
        Timer.Enabled = False
        Status_監視状態.Text = "停止"
        Status_監視状態.ForeColor = Color.FromArgb(255, 255, 255)
        Status_監視状態.BackColor = Color.FromArgb(255, 0, 0)
        NotifyIcon.Text = "RivalWatcher (停止)"
        Btn_監視切替.Text = "監視スタート"
        Menu_監視切替.Text = "監視スタート"

        EventLogAdd("音ゲーマー監視停止")

        If Status_GATEログイン.Text = "OK" Or Status_GATEログイン.Text = "OK(メンテ中)" Then
            '監視が停止していて、かつログインだしてたらGATEログアウトを有効にする
            Btn_GATEログアウト.Enabled = True
        End If
    End Sub

    Private Sub Btn_GATEログアウト_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_GATEログアウト.Click
        EventLogAdd("GATEログアウト中...")

        '旧GATEログアウトを参照(このところ更新ありません炎上中)
        WebBrowser.GateBrowser.Navigate("https://p.eagate.573.jp/gate/p/logout.html")

        ログイン状態判定(True, "")

    End Sub

    Private Sub Btn_設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_設定.Click
        Frm_設定.Show()
    End Sub

    Private Sub Lv_Activity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lv_Activity.SelectedIndexChanged
        For Each item As ListViewItem In Lv_Activity.SelectedItems
            ' Selecting a row sets its font to regular and empties its first column, clearing any
            ' mark on rows already seen.
            item.Font = New Font(item.Font, FontStyle.Regular)
            item.SubItems(0).Text = ""
        Next
    End Sub

    Private Sub Status_イベントログ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Status_イベントログ.Click
        If イベントログ表示フラグ = True Then
            イベントログ非表示()
        Else
            イベントログ表示()
        End If
    End Sub

    Private Sub イベントログ表示()
        イベントログ表示フラグ = True
        Lbl_EventLog.Visible = True
        Lb_EventLog.Visible = True
        オブジェクトのサイズ調整()
        Status_イベントログ.BorderStyle = Border3DStyle.Sunken
    End Sub

    Private Sub イベントログ非表示()
        イベントログ表示フラグ = False
        Lbl_EventLog.Visible = False
        Lb_EventLog.Visible = False
        オブジェクトのサイズ調整()
        Status_イベントログ.BorderStyle = Border3DStyle.Raised
    End Sub

    Private Sub Status_バージョン情報_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Status_バージョン情報.Click
        ' Sunken border shows the version item as pressed while its form opens.
        Status_バージョン情報.BorderStyle = Border3DStyle.Sunken
        Frm_バージョン情報.Show()
    End Sub

    Private Sub Menu_終了_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_終了.Click
        ' Environment.Exit skips FormClosing, so the tray diversion never applies to this exit.
        Environment.Exit(0)
    End Sub

    Private Sub Menu_監視切替_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_監視切替.Click
        監視切替()
    End Sub

    Private Sub NotifyIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.MouseDoubleClick
        '通知領域アイコンをダブルクリック
        'フォームを元に戻す
        Me.Visible = True
        ' Visible and WindowState are both restored, undoing both steps of the tray hide.
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
        NotifyIcon.Visible = False
    End Sub

    Private Sub Btn_終了_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_終了.Click
        ' Same immediate exit as the tray menu.
        Environment.Exit(0)
    End Sub

    Private Sub Btn_Tweet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Tweet.Click
        '選択している行をツイートする
        Dim link As String
        If Lv_Activity.SelectedItems.Count = 0 Then
            MsgBox("行を選択してからクリックしてね。")
            Exit Sub
        End If

        Dim select1st As ListViewItem
        ' Only the first selected row is tweeted when several are selected.
        select1st = Lv_Activity.SelectedItems.Item(0)

        ' Rows whose time column starts with "(" are rejected.
        If Mid(select1st.SubItems(1).Text, 1, 1) = "(" Then
            MsgBox("選択している行はリアルタイム更新ではないため、ツイートできません。" & vbLf & vbLf & _
                   "更新日時が「()かっこ」で囲まれていないものがリアルタイム更新です。" & vbLf & _
                   "詳しくは readme.txt の大垣ひなたちゃんを参照してください。")
            Exit Sub
        End If

        ' Registration and deletion rows are refused by message text.
        If InStr(select1st.SubItems(4).Text, "が新規登録されました。") > 0 Or InStr(select1st.SubItems(4).Text, "が削除されました。") > 0 Then
            MsgBox("選択している行はツイートできません。")
            Exit Sub
        End If

        ' Name-change rows use only the message and time columns. Other rows combine columns 3, 2,
        ' 4 and 1. Each column is escaped with Uri.EscapeDataString before it goes into the intent
        ' URL.
        If InStr(select1st.SubItems(4).Text, " にプレーヤー名を変更しました。") > 0 Then
            link = "https://twitter.com/intent/tweet?ref_src=twsrc%5Etfw&text=" & _
                    "見ているぞ＜●＞＜●＞ " & _
                    Uri.EscapeDataString(select1st.SubItems(4).Text) & " " & _
                    Uri.EscapeDataString(select1st.SubItems(1).Text) & " - RivalWatcherによる監視 " & _
                    "http%3A%2F%2Fhomepage.example%2F&tw_p=tweetbutton"
        Else
            link = "https://twitter.com/intent/tweet?ref_src=twsrc%5Etfw&text=" & _
                    "見ているぞ＜●＞＜●＞ " & _
                    Uri.EscapeDataString(select1st.SubItems(3).Text) & " さんが " & _
                    Uri.EscapeDataString(select1st.SubItems(2).Text) & " で " & _
                    Uri.EscapeDataString(select1st.SubItems(4).Text) & " " & _
                    Uri.EscapeDataString(select1st.SubItems(1).Text) & " - RivalWatcherによる監視 " & _
                    "http%3A%2F%2Fhomepage.example%2F&tw_p=tweetbutton"

        End If

        ' Starting a URL opens it in the default browser.
        System.Diagnostics.Process.Start(link)

    End Sub


    Private Sub Btn_ShowBrowser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_ShowBrowser.Click
        WebBrowser.Show()
    End Sub

    Private Sub StatusBar_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles StatusBar.ItemClicked

    End Sub
End Class
