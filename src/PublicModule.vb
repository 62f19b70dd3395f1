' Holds the program's shared state and the routines that move it between the two ini files, the
' Windows registry, the embedded browser and the main and popup forms. Settings are read from
' Config.ini into the public ini* fields at startup, and written back together with the startup
' Run entry. 巡回開始 runs one patrol: it loads each rival page in WebBrowser.GateBrowser, has
' ログイン状態判定 and 巡回可否判定 gate every step, and compares what it scrapes with the last values kept in
' Latest.ini. Every change goes through ActivityAdd, which adds a list row, appends a CSV line and
' may show a popup with sound. Several private fields are set by 巡回開始 and then read by
' ActivityAdd, so each must be assigned before the ActivityAdd call that uses it.
Imports System.Text
Imports System.Runtime.InteropServices


Module PublicModule

#Region "Declare API Function"

    'iniファイル用API設定
    Public Declare Function GetPrivateProfileInt Lib "kernel32" Alias _
        "GetPrivateProfileIntA" (ByVal lpApplicationName As String, _
        ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) _
     As Integer


    ''' <summary>
    ''' The caller supplies a buffer of nSize characters. The API fills it with the value and ends
    ''' it with a null character, or with lpDefault when the key is absent.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias _
        "GetPrivateProfileStringA" (ByVal lpApplicationName As String, _
        ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString _
            As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer


    ''' <summary>
    ''' Creates the file, the section or the key as needed. Passing a key name of Nothing removes
    ''' the whole section.
    ''' </summary>
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias _
        "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName _
            As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

#End Region

#Region "Declare Setting ヘッダーファイル用の再定義"

    '*** iniファイル用の再定義 ***

    'プログラムセーブ設定iniファイルに書き込む
    Public Sub iniセーブ(ByVal セクション名, ByVal キー名, ByVal 文字列, ByVal ファイル名)
        ' Arguments are untyped, so numbers and Booleans reach the String parameters through VB
        ' conversion. CInt(True) is -1, which is stored as the text "-1" and read back as
        ' non-zero.
        WritePrivateProfileString(セクション名, キー名, 文字列, ファイル名)
    End Sub


    'プログラムセーブ設定iniファイルを読み込む
    Private Const DEF_STR As String = ""
    ''' <summary>
    ''' Returns the string stored at section and key, or "" when the key or the file is missing,
    ''' because DEF_STR is passed as the default.
    ''' </summary>
    Public Function iniロード(ByVal セクション名, ByVal キー名, ByVal ファイル名) As String

        'スペース埋めする
        Dim pBuf As String
        ' A value longer than 1023 characters is cut off by nSize, and the terminating null always
        ' fits in the buffer.
        pBuf = New String(" "c, 1024)

        ' The return value, a character count, is ignored. The text is instead cut at the first
        ' null character below.
        GetPrivateProfileString(セクション名, キー名, _
                        DEF_STR, pBuf, pBuf.Length, ファイル名)

        'Nullで区切る
        iniロード = pBuf.Substring(0, pBuf.IndexOf(vbNullChar))

    End Function


    'プログラムセーブ設定iniファイルを読み込む(数値)
    Public Function iniロード数値(ByVal セクション名, ByVal キー名, ByVal ファイル名) As Integer
        ' A missing or non-numeric key yields the default 0, so every Boolean setting read through
        ' this reads as False when absent.
        iniロード数値 = GetPrivateProfileInt(セクション名, キー名, _
                        0, ファイル名)
    End Function

#End Region


#Region "設定ファイル"

    ''' <summary>
    ''' All data files live beside the executable and are resolved once, when the module is first
    ''' touched.
    ''' </summary>
    Public activityFileName As String = System.Windows.Forms.Application.StartupPath & "\Activity.csv"
    Public ddrWavFile As String = System.Windows.Forms.Application.StartupPath & "\DDR.wav"
    Public gfdmWavFile As String = System.Windows.Forms.Application.StartupPath & "\GFDM.wav"
    Public iidxWavFile As String = System.Windows.Forms.Application.StartupPath & "\IIDX.wav"
    Public lr2WavFile As String = System.Windows.Forms.Application.StartupPath & "\LR2.wav"
    Public iniFileName As String = System.Windows.Forms.Application.StartupPath & "\Config.ini"
    Public latestFileName As String = System.Windows.Forms.Application.StartupPath & "\Latest.ini"

    ''' <summary>
    ''' Sets the defaults in memory only. Nothing is written until iniファイルにセーブ is called.
    ''' </summary>
    Public Sub デフォルト値をロード()

        iniStartUp = False
        iniMinimize = False
        iniEventLogView = True
        iniCloseToMinimize = True
        iniInterval = 60
        iniAutoStart = False
        iniMainteThrough = True
        iniAutoClose = False

        iniDDRerGATE = True
        iniDdrPopUp = True
        iniDdrSound = True

        iniGdPopUp = True
        iniGdSound = True

        iniIIDXPopUP = True
        iniIIDXSound = True

        iniLR2PopUp = True
        iniLR2Sound = True

        EventLogAdd("デフォルトの設定をロードしました")

    End Sub

    ''' <summary>
    ''' Each Boolean mirrors a key in Config.ini. It is loaded as "value &lt;&gt; 0" and saved as
    ''' CInt, so True round-trips as -1.
    ''' </summary>
    Public iniStartUp As Boolean '元しもべツール対応
    Public iniMinimize As Boolean
    Public iniCloseToMinimize As Boolean
    Public iniEventLogView As Boolean
    ''' <summary>
    ''' Patrol interval in seconds. Loading forces it up whenever it is below 60.
    ''' </summary>
    Public iniInterval As Integer
    Public iniAutoStart As Boolean
    Public iniMainteThrough As Boolean
    Public iniAutoClose As Boolean

    ''' <summary>
    ''' Declared with 11 elements (0 to 10), but only indexes 0 to 9 are loaded, saved and
    ''' patrolled, for keys RIVAL01 to RIVAL10.
    ''' </summary>
    Public iniDDRer(10) As Integer
    Public iniDDRerGATE As Boolean
    Public iniDdrPopUp As Boolean
    Public iniDdrSound As Boolean

    Public iniGdPopUp As Boolean
    Public iniGdSound As Boolean

    Public iniIIDXPopUP As Boolean
    Public iniIIDXSound As Boolean

    ''' <summary>
    ''' LR2 player IDs, with the same 0 to 9 use as iniDDRer. A value of 0 marks an empty slot that
    ''' the patrol skips.
    ''' </summary>
    Public iniLR2er(10) As Integer
    Public iniLR2PopUp As Boolean
    Public iniLR2Sound As Boolean

    ''' <summary>
    ''' Replaces every setting with the Config.ini value. Keys that are missing become False or 0
    ''' rather than the defaults from デフォルト値をロード.
    ''' </summary>
    Public Sub iniファイルからロード()

        iniStartUp = (iniロード数値("WINDOWS", "STARTUP", iniFileName) <> 0)
        iniMinimize = (iniロード数値("WINDOWS", "MINIMIZE", iniFileName) <> 0)
        iniCloseToMinimize = (iniロード数値("WINDOWS", "CLOSETOMINIMIZE", iniFileName) <> 0)
        iniEventLogView = (iniロード数値("WINDOWS", "EVENTLOGVIEW", iniFileName) <> 0)

        iniInterval = iniロード数値("WATCH", "INTERVAL", iniFileName)
        iniAutoStart = (iniロード数値("WATCH", "AUTOSTART", iniFileName) <> 0)
        iniMainteThrough = (iniロード数値("WATCH", "MAINTETHROUGH", iniFileName) <> 0)
        iniAutoClose = (iniロード数値("POPUP", "AUTOCLOSE", iniFileName) <> 0)

        iniDDRerGATE = (iniロード数値("DDR", "GATE", iniFileName) <> 0)
        iniDdrPopUp = (iniロード数値("DDR", "POPUP", iniFileName) <> 0)

        ' Format(i + 1, "00") pads the slot number, so i = 0 reads RIVAL01 and i = 9 reads
        ' RIVAL10.
        For i As Long = 0 To 9
            iniDDRer(i) = iniロード数値("DDR", "RIVAL" & Format(i + 1, "00"), iniFileName)
        Next
        iniDdrSound = (iniロード数値("DDR", "SOUND", iniFileName) <> 0)

        iniGdPopUp = (iniロード数値("GITADORA", "POPUP", iniFileName) <> 0)
        iniGdSound = (iniロード数値("GITADORA", "SOUND", iniFileName) <> 0)

        iniIIDXPopUP = (iniロード数値("IIDX", "POPUP", iniFileName) <> 0)
        iniIIDXSound = (iniロード数値("IIDX", "SOUND", iniFileName) <> 0)

        iniLR2PopUp = (iniロード数値("LR2", "POPUP", iniFileName) <> 0)
        iniLR2Sound = (iniロード数値("LR2", "SOUND", iniFileName) <> 0)
        For i As Long = 0 To 9
            iniLR2er(i) = iniロード数値("LR2", "RIVAL" & Format(i + 1, "00"), iniFileName)
        Next

        EventLogAdd("Config.ini ファイルから設定をロードしました")

        ' A missing INTERVAL key reads as 0, so this branch also runs when Config.ini lacks the
        ' key.
        If iniInterval < 60 Then
            EventLogAdd("巡回インターバルに不正を見つけました")
            MsgBox("何ini直接弄ってるの？おこだよおこ！")
            ' The fixed value is stored at once, so the next load passes this check.
            iniInterval = 45450721
            EventLogAdd("巡回インターバルを強制的に45450721秒に変更しました")
            iniファイルにセーブ()
        End If

    End Sub


    ''' <summary>
    ''' Writes every setting back with the same sections and keys that iniファイルからロード reads, then
    ''' syncs the Windows startup entry.
    ''' </summary>
    Public Sub iniファイルにセーブ()

        iniセーブ("WINDOWS", "STARTUP", CInt(iniStartUp), iniFileName)

        iniセーブ("WINDOWS", "MINIMIZE", CInt(iniMinimize), iniFileName)
        iniセーブ("WINDOWS", "CLOSETOMINIMIZE", CInt(iniCloseToMinimize), iniFileName)
        iniセーブ("WINDOWS", "EVENTLOGVIEW", CInt(iniEventLogView), iniFileName)

        iniセーブ("WATCH", "INTERVAL", iniInterval, iniFileName)
        iniセーブ("WATCH", "AUTOSTART", CInt(iniAutoStart), iniFileName)
        iniセーブ("WATCH", "MAINTETHROUGH", CInt(iniMainteThrough), iniFileName)
        iniセーブ("POPUP", "AUTOCLOSE", CInt(iniAutoClose), iniFileName)

        iniセーブ("DDR", "GATE", CInt(iniDDRerGATE), iniFileName)
        ' Rival slots use the same RIVAL01 to RIVAL10 keys as the loader.
        For i As Long = 0 To 9
            iniセーブ("DDR", "RIVAL" & Format(i + 1, "00"), iniDDRer(i), iniFileName)
        Next
        iniセーブ("DDR", "POPUP", CInt(iniDdrPopUp), iniFileName)
        iniセーブ("DDR", "SOUND", CInt(iniDdrSound), iniFileName)

        iniセーブ("GITADORA", "POPUP", CInt(iniGdPopUp), iniFileName)
        iniセーブ("GITADORA", "SOUND", CInt(iniGdSound), iniFileName)

        iniセーブ("IIDX", "POPUP", CInt(iniIIDXPopUP), iniFileName)
        iniセーブ("IIDX", "SOUND", CInt(iniIIDXSound), iniFileName)

        For i As Long = 0 To 9
            iniセーブ("LR2", "RIVAL" & Format(i + 1, "00"), iniLR2er(i), iniFileName)
        Next
        iniセーブ("LR2", "POPUP", CInt(iniLR2PopUp), iniFileName)
        iniセーブ("LR2", "SOUND", CInt(iniLR2Sound), iniFileName)

        ' The registry Run entry follows the saved STARTUP flag on every save, not only when it
        ' changes.
        If iniStartUp Then
            スタートアップに登録()
        Else
            スタートアップから削除()
        End If

        EventLogAdd("Config.ini ファイルに設定をセーブしました")

    End Sub

#End Region

#Region "Latestファイル"

    Public lastUpdate As Date
    ''' <summary>
    ''' Restores the last patrol time that 巡回開始 wrote under UPDATE/DATETIME. lastUpdate keeps its
    ''' default value when no time has been stored.
    ''' </summary>
    Public Sub Latestをロード()

        Dim lastUpdateStr As String

        lastUpdateStr = iniロード("UPDATE", "DATETIME", latestFileName)

        ' Date.Parse reads back the text that iniセーブ wrote from a Date. Text it cannot parse
        ' throws here.
        If lastUpdateStr <> "" Then
            lastUpdate = Date.Parse(lastUpdateStr)
            RivalWatcher.Status_最終更新.Text = lastUpdate
        Else
            RivalWatcher.Status_最終更新.Text = "----/--/-- --:--:--"
        End If

    End Sub

#End Region


#Region "レジストリ"

    'レジストリ操作の項
    'レジストリキーの書き込み/読み込み/削除
    Public Sub スタートアップに登録()

        ' Opens the per-user Run key writable. Windows starts each value's command at logon.
        Dim regkey As Microsoft.Win32.RegistryKey
        regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey( _
            "Software\Microsoft\Windows\CurrentVersion\Run", True)
        ' The value name is Application.ProductName and the data is the full executable path.
        regkey.SetValue(Application.ProductName, Application.ExecutablePath)
        regkey.Close()

    End Sub

    Public Sub スタートアップから削除()

        ' Errors are ignored, so a missing value or key leaves nothing to undo.
        On Error Resume Next
        Dim regkey As Microsoft.Win32.RegistryKey
        regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey( _
            "Software\Microsoft\Windows\CurrentVersion\Run", True)
        regkey.DeleteValue("RivalWatcher")
        regkey.Close()

    End Sub

    ''' <summary>
    ''' Adds a value to the per-user FEATURE_BROWSER_EMULATION key, named after this executable's
    ''' file name, with the data 11000. CreateSubKey opens the key when it exists and creates it
    ''' when it does not.
    ''' </summary>
    Public Sub WebBrowserのバージョンを変更()
        Dim regkey As Microsoft.Win32.RegistryKey
        regkey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_BROWSER_EMULATION")
        ' The value name is the text after the last backslash of the path. For "C:\App\Tool.exe",
        ' InStrRev finds the last "\" and Mid returns "Tool.exe".
        regkey.SetValue(Mid(Application.ExecutablePath, InStrRev(Application.ExecutablePath, "\", , CompareMethod.Text) + 1), 11000)
        regkey.Close()
    End Sub
#End Region

#Region "Event Log"

    ''' <summary>
    ''' New entries go to index 0, so the list shows the newest first, each prefixed with the
    ''' current local time.
    ''' </summary>
    Public Sub EventLogAdd(ByVal AddStr As String)
        RivalWatcher.Lb_EventLog.Items.Insert(0, Now & " " & AddStr)
    End Sub

#End Region


#Region "ログイン状態"

    ''' <summary>
    ''' Set when the maintenance notice was seen during the last ログイン状態判定. 巡回可否判定 then stops the
    ''' patrol even when login is OK.
    ''' </summary>
    Public メンテ中フラグ As Boolean
    Private ログイン認識失敗フラグ As Boolean

    ''' <summary>
    ''' Waits for the current GateBrowser page and sorts it into wrong site, logged out, logged in,
    ''' maintenance or unknown, updating the status label and buttons. The caller navigates first
    ''' and then calls this. The result is read through the two flags and the status label text.
    ''' </summary>
    Public Sub ログイン状態判定(Optional ByVal ログ出力 As Boolean = True, Optional ByVal ログインOK文字列 As String = "")

        If ログ出力 Then EventLogAdd("GATEログインを確認中...")
        メンテ中フラグ = False
        ログイン認識失敗フラグ = False

' Busy-waits while pumping window messages, so the UI and the browser keep running. A page that
' never completes keeps control here.
k:      While WebBrowser.GateBrowser.ReadyState <> WebBrowserReadyState.Complete
            System.Windows.Forms.Application.DoEvents()
        End While

        ' Any URL outside the two GATE paths triggers a redirect and returns without changing
        ' either flag or the status label.
        If InStr(WebBrowser.GateBrowser.Url.ToString, "https://p.eagate.573.jp/gate/") = 0 And InStr(WebBrowser.GateBrowser.Url.ToString, "https://p.eagate.573.jp/game/") = 0 Then
            EventLogAdd("オイィ？GATE以外のページにアクセスされたんだが？")
            WebBrowser.GateBrowser.Navigate("https://p.eagate.573.jp/gate/p/mypage/index.html")
            EventLogAdd("強制的にGATEにアクセスした。素直にログインしてくれ")
            Exit Sub
        End If

        ' This logged-out check must run before the logged-in check below. "ログアウトしました" contains
        ' "ログアウト" and would otherwise count as logged in.
        If InStr(WebBrowser.GateBrowser.Document.Body.InnerText, "eAMUSEMENTへログインします") > 0 Or _
            InStr(WebBrowser.GateBrowser.Document.Body.InnerText, "ログインした状態で､再度お試しください") > 0 Or _
            InStr(WebBrowser.GateBrowser.Document.Body.InnerText, "ログアウトしました") > 0 Then

            ログインNG(メンテ中フラグ)
            Exit Sub

        End If

        ' The text "ログアウト" on the page is taken as a sign of a session. An optional caller-given
        ' string is also accepted.
        If ログインOK文字列 <> "" And InStr(WebBrowser.GateBrowser.Document.Body.InnerText, ログインOK文字列) > 0 Or _
            InStr(WebBrowser.GateBrowser.Document.Body.InnerText, "ログアウト") > 0 Then

            ログインOK(メンテ中フラグ)
            Exit Sub

        End If


        ' メンテ中フラグ limits this to one retry. After the GoTo the page is judged again, and OK or NG
        ' is shown with the maintenance suffix.
        If Not メンテ中フラグ And InStr(WebBrowser.GateBrowser.Document.Body.InnerText, "メンテナンスのお知らせ") > 0 Then
            EventLogAdd("メンテ中と判断しました。GATEトップにアクセス中...")
            WebBrowser.GateBrowser.Navigate("https://p.eagate.573.jp/gate/p/mypage/index.html")
            メンテ中フラグ = True
            GoTo k
        End If

        ' Reached when no known text matched. ログイン認識失敗フラグ then makes 巡回可否判定 stop the patrol.
        EventLogAdd("ログイン認識ができませんでした。GATEとインターネットへの接続を確認してください。")
        ログインNG(メンテ中フラグ)
        ログイン認識失敗フラグ = True

    End Sub

    ''' <summary>
    ''' The parameter hides the module field of the same name, so the caller passes the maintenance
    ''' state explicitly.
    ''' </summary>
    Public Sub ログインNG(Optional ByVal メンテ中フラグ As Boolean = False)

        ' The event log line is added only when the label text changes, so repeated checks during
        ' one patrol do not log the same state again.
        If メンテ中フラグ Then
            If RivalWatcher.Status_GATEログイン.Text <> "NG(メンテ中)" Then
                EventLogAdd("ログイン状態: NG(メンテ中)")
            End If
            RivalWatcher.Status_GATEログイン.Text = "NG(メンテ中)"
        Else
            If RivalWatcher.Status_GATEログイン.Text <> "NG" Then
                EventLogAdd("ログイン状態: NG")
            End If
            RivalWatcher.Status_GATEログイン.Text = "NG"
        End If

        RivalWatcher.Status_GATEログイン.ForeColor = Color.FromArgb(255, 255, 255)
        RivalWatcher.Status_GATEログイン.BackColor = Color.FromArgb(255, 0, 0)

        ' While logged out only the login button is usable. Monitoring, patrol-now and logout are
        ' disabled.
        RivalWatcher.Btn_GATEログイン.Enabled = True
        RivalWatcher.Btn_GATEログアウト.Enabled = False
        RivalWatcher.Btn_監視切替.Enabled = False : RivalWatcher.Menu_監視切替.Enabled = False
        RivalWatcher.Btn_今すぐ巡回.Enabled = False

    End Sub

    ''' <summary>
    ''' Mirrors ログインNG with green colours and "OK" labels.
    ''' </summary>
    Public Sub ログインOK(Optional ByVal メンテ中フラグ As Boolean = False)

        If メンテ中フラグ Then
            If RivalWatcher.Status_GATEログイン.Text <> "OK(メンテ中)" Then
                EventLogAdd("ログイン状態: OK(メンテ中)")
            End If
            RivalWatcher.Status_GATEログイン.Text = "OK(メンテ中)"
        Else
            If RivalWatcher.Status_GATEログイン.Text <> "OK" Then
                EventLogAdd("ログイン状態: OK")
            End If
            RivalWatcher.Status_GATEログイン.Text = "OK"
        End If

        RivalWatcher.Status_GATEログイン.ForeColor = Color.FromArgb(0, 0, 0)
        RivalWatcher.Status_GATEログイン.BackColor = Color.FromArgb(0, 255, 0)

        RivalWatcher.Btn_GATEログイン.Enabled = False

        ' During a patrol the patrol-locking buttons stay disabled, and 巡回終了処理 re-enables them
        ' once the patrol ends.
        If RivalWatcher.Status_次の更新Name.Text <> "巡回中..." Then    'ログイン状態判定が巡回以外で使われなくなった為

            RivalWatcher.Btn_監視切替.Enabled = True : RivalWatcher.Menu_監視切替.Enabled = True
            RivalWatcher.Btn_今すぐ巡回.Enabled = True
            RivalWatcher.Btn_GATEログアウト.Enabled = True

        End If

    End Sub

#End Region

#Region "巡回"

    ''' <summary>
    ''' Countdown text saved at the start of a patrol. 巡回終了処理 restores it.
    ''' </summary>
    Private 次の更新Temp As String

    ''' <summary>
    ''' Details of the last DDR play scraped. ActivityAdd reads them to fill the popup, so they must
    ''' be set before the DDR ActivityAdd call.
    ''' </summary>
    Private カードネーム As String
    Private 曲名 As String
    Private 難易度 As String
    Private ランク As String
    Private スコア As String

    ''' <summary>
    ''' Per-slot comparison state for the GF and DM rival loops. ActivityAdd reads the three flags
    ''' and these values to pick and fill the popup text.
    ''' </summary>
    Private 前回のプレーヤー名 As String
    Private 前回のスキル As Single
    Private プレーヤー名 As String
    Private スキル As Single
    Private スキル差 As Single
    Private 新規登録フラグ As Boolean
    Private 削除フラグ As Boolean
    Private プレーヤー名変更フラグ As Boolean

    ''' <summary>
    ''' Last IIDX song scraped. It is shown in the IIDX popup.
    ''' </summary>
    Private IIDXNewSong As String

    ''' <summary>
    ''' Last LR2 player name, title, clear and play count scraped. They are shown in the LR2 popup.
    ''' </summary>
    Private LR2Name As String
    Private LR2タイトル As String
    Private LR2クリア As String
    Private LR2プレイ回数 As Integer

    ''' <summary>
    ''' Runs one full patrol. Each page is loaded with Navigate, ログイン状態判定(False) waits for it and
    ''' sorts it, and 巡回可否判定 decides whether to continue. Every early exit still calls 巡回終了処理, so
    ''' labels, the timer and the buttons are restored. Values scraped are compared with Latest.ini
    ''' under a per-rival key, and only differences produce activity entries and new stored values.
    ''' </summary>
    Public Sub 巡回開始()

        '●まずは表示とかを
        EventLogAdd("巡回スタート")

        ' This label text is what ログインOK checks to keep the buttons locked while the patrol runs.
        RivalWatcher.Status_次の更新Name.Text = "巡回中..."
        次の更新Temp = RivalWatcher.Status_次の更新.Text
        RivalWatcher.Status_次の更新.Text = "" : RivalWatcher.Status_秒.Text = ""
        ' The timer is paused only while monitoring. 巡回終了処理 restarts it with the same condition.
        If RivalWatcher.Status_監視状態.Text = "監視中!!" Then RivalWatcher.Timer.Enabled = False

        RivalWatcher.Btn_今すぐ巡回.Enabled = False : RivalWatcher.Btn_GATEログアウト.Enabled = False
        RivalWatcher.Btn_監視切替.Enabled = False : RivalWatcher.Menu_監視切替.Enabled = False

        '前回の更新が10分以内ならtrue それ以外(10分超過) false
        Dim 巡回済フラグ As Boolean
        ' DateDiff("n") counts minute boundaries crossed. With no stored time, lastUpdate is the
        ' minimum Date, the difference is huge and the flag stays False. The flag is passed to
        ' ActivityAdd as リアルタイム and controls whether times are shown in brackets.
        If DateDiff("n", lastUpdate, Date.Now) <= 10 Then 巡回済フラグ = True

        'ログイン判定
        WebBrowser.GateBrowser.Navigate("https://p.eagate.573.jp/game/ddr/ddra/p/playdata/index.html")
        ログイン状態判定(False)
        巡回可否判定()
        ' Every navigation below repeats this check and exit pattern, so a logout or maintenance
        ' notice at any step ends the patrol cleanly.
        If 巡回不可フラグ Then
            巡回終了処理()
            Exit Sub
        End If


        '●DDR
        Dim i As Integer, buf As Long, DDR新規Name As String
        Dim DDR新規Rank As String

        ' The text "ダンサーネーム" on the play data page is taken to mean the user has DDR data.
        ' Otherwise DDR is skipped with a log line.
        If InStr(WebBrowser.GateBrowser.Document.Body.InnerText, "ダンサーネーム") > 0 Then
            ' The first data cell of row 1 is compared with one fixed code. A match shows a
            ' message and ends the patrol.
            If CLng(WebBrowser.GateBrowser.Document.GetElementsByTagName("tr")(1).GetElementsByTagName("td")(0).InnerHtml) = 11061787 Then
                MsgBox("あなたはTAROと和解できていないため、このツールを利用することができません。", MsgBoxStyle.OkOnly)
                EventLogAdd("ジロウの利用を検知。巡回を中断します。")
                巡回終了処理()
                Exit Sub
            End If

            ' Rival codes come either from the first ten rows of the GATE rival table (column 3)
            ' or from the ten codes in Config.ini, depending on iniDDRerGATE.
            Dim DDRerID(10) As Integer
            If iniDDRerGATE Then
                WebBrowser.GateBrowser.Navigate("https://p.eagate.573.jp/game/ddr/ddra/p/rival/index.html")
                ログイン状態判定(False)
                巡回可否判定()
                If 巡回不可フラグ Then
                    巡回終了処理()
                    Exit Sub
                End If

                For i = 0 To 9
                    DDRerID(i) = WebBrowser.GateBrowser.Document.GetElementsByTagName("table")(0).GetElementsByTagName("tr")(i + 1).GetElementsByTagName("td")(3).InnerText
                Next
            Else
                DDRerID = iniDDRer
            End If

            Dim CompareBuf, MyBuf, LogStrtmp As String
            For i = 0 To 9
                ' Only codes of eight or more digits are patrolled, so a 0 slot is skipped. The
                ' Latest.ini key for each rival is the code itself.
                If DDRerID(i) >= 10000000 Then
                    CompareBuf = iniロード("DDR", DDRerID(i), latestFileName)
                    WebBrowser.GateBrowser.Navigate("https://p.eagate.573.jp/game/ddr/ddra/p/rival/rival_musicdata_new.html?rival_id=" & DDRerID(i))

                    ログイン状態判定(False)
                    巡回可否判定()
                    If 巡回不可フラグ Then
                        巡回終了処理()
                        Exit Sub
                    End If

                    ' Without this heading the rival is taken to have no play data, and a log line
                    ' is all that is produced.
                    If InStr(WebBrowser.GateBrowser.Document.Body.InnerText, "最近プレーした曲の一覧です") > 0 Then
                        DDR新規Name = WebBrowser.GateBrowser.Document.GetElementById("rival_name").InnerText
                        カードネーム = Left(DDR新規Name, InStrRev(DDR新規Name, "さんのデータ") - 1)
                        曲名 = WebBrowser.GateBrowser.Document.GetElementsByTagName("tr")(1).GetElementsByTagName("td")(0).InnerText
                        曲名 = UnicodeをSJISに変換(曲名)
                        難易度 = WebBrowser.GateBrowser.Document.GetElementsByTagName("tr")(1).GetElementsByTagName("td")(1).InnerText
                        ' The rank is taken from the image file name in the cell HTML, between
                        ' "rank_s_" and ".png".
                        DDR新規Rank = WebBrowser.GateBrowser.Document.GetElementsByTagName("tr")(1).GetElementsByTagName("td")(2).InnerHtml
                        ' For a name ending "rank_s_aa_p.png", buf points just after "rank_s_" and
                        ' Mid yields "aa_p".
                        buf = InStrRev(DDR新規Rank, "rank_s_") + 7
                        Dim buf2 As Long = InStr(DDR新規Rank, ".png")
                        DDR新規Rank = Mid(DDR新規Rank, buf, buf2 - buf)
                        ' A trailing "p" marks a plus rank. "aa_p" loses its last two characters
                        ' and becomes "aa+", which ToUpper turns into "AA+".
                        If Right(DDR新規Rank, 1) = "p" Then DDR新規Rank = Left(DDR新規Rank, Len(DDR新規Rank) - 2) & "+"
                        ランク = DDR新規Rank.ToUpper
                        スコア = WebBrowser.GateBrowser.Document.GetElementsByTagName("tr")(1).GetElementsByTagName("td")(3).InnerText

                        ' This joined string is both what is stored and what is compared, so any
                        ' change in song, difficulty, rank or score counts as an update.
                        MyBuf = 曲名 & ", " & 難易度 & ", " & ランク & ", " & スコア

                        LogStrtmp = "[DDR] " & カードネーム & " さんのデータにアクセス"
                        If MyBuf = CompareBuf Then
                            LogStrtmp = LogStrtmp & " (更新なし)"
                        Else
                            LogStrtmp = LogStrtmp & " (更新あり) " & MyBuf
                            ' With no stored value there is no earlier play to compare against.
                            ' The entry is logged with リアルタイム False, so its time shows in
                            ' brackets.
                            If CompareBuf = "" Then
                                ActivityAdd(False, Date.Now, "DDR", カードネーム, 曲名 & " (" & 難易度 & ") をプレイ [" & ランク & " / " & スコア & "]")  '新規登録フラグのActivityAddで新規データを既知にしちゃってるので
                                iniセーブ("DDR", DDRerID(i), MyBuf, latestFileName)
                            Else
                                ActivityAdd(巡回済フラグ, Date.Now, "DDR", カードネーム, 曲名 & " (" & 難易度 & ") をプレイ [" & ランク & " / " & スコア & "]")
                                iniセーブ("DDR", DDRerID(i), MyBuf, latestFileName)
                            End If

                        End If
                        EventLogAdd(LogStrtmp)
                    Else 'プレーヤーが存在しないとき
                        EventLogAdd("[DDR] " & i + 1 & "人目のDDR-CODE " & DDRerID(i) & " は、プレーデータが存在しませんでした。")
                    End If
                End If
            Next 'DDR-GATEのfor

        Else 'DDRをプレイしてないならば
            EventLogAdd("DDRをプレイした事がないため、DDRの巡回ができませんでした。恥ずかしがらずに、プレイしてみよう！Let's enjoy DDR!")
        End If


        '●GITADORA GF
        Dim GFmySkill As Single
        ' Set by any rival change in a list. It is reset between the GF and the DM list.
        Dim GFDMRivalChanged As Boolean = False

        WebBrowser.GateBrowser.Navigate("https://p.eagate.573.jp/game/gfdm/gitadora_exchain/p/eam/playdata/profile.html")
        ログイン状態判定(False)
        巡回可否判定()
        If 巡回不可フラグ Then
            巡回終了処理()
            Exit Sub
        End If

        ' "カードナンバー" on the profile page is taken to mean the user has GITADORA data.
        If InStr(WebBrowser.GateBrowser.Document.Body.InnerText, "カードナンバー") > 0 Then

            Dim GFName As String
            ' Both GF and DM share the one profile name. GF skill is in column 1 of row 2 and DM
            ' skill in column 2.
            GFName = Replace(WebBrowser.GateBrowser.Document.GetElementsByTagName("tr")(0).GetElementsByTagName("div")(1).InnerText, vbCrLf, "")
            GFmySkill = WebBrowser.GateBrowser.Document.GetElementsByTagName("tr")(2).GetElementsByTagName("td")(1).InnerText

            'DMもおいとく
            Dim DMName As String = GFName
            Dim DMmySkill As Single = WebBrowser.GateBrowser.Document.GetElementsByTagName("tr")(2).GetElementsByTagName("td")(2).InnerText

            ' The user's own names and skills are stored for 虹ネームチェック.
            iniセーブ("GF", "MYNAME", GFName, latestFileName)
            iniセーブ("DM", "MYNAME", DMName, latestFileName)
            iniセーブ("GF", "MYSKILL", Format(GFmySkill, "0.00"), latestFileName)
            iniセーブ("DM", "MYSKILL", Format(DMmySkill, "0.00"), latestFileName)

            WebBrowser.GateBrowser.Navigate("https://p.eagate.573.jp/game/gfdm/gitadora_exchain/p/eam/setting/rival_edit.html?gtype=gf")
            ログイン状態判定(False)
            巡回可否判定()
            If 巡回不可フラグ Then
                巡回終了処理()
                Exit Sub
            End If

            EventLogAdd("[GF] ライバル一覧にアクセス")
            ' Rival rows 1 to 5 of the GF rival edit table are compared slot by slot with the
            ' stored RIVALnNAME and RIVALnSKILL values.
            For i = 1 To 5
                新規登録フラグ = False : 削除フラグ = False : プレーヤー名変更フラグ = False
                前回のプレーヤー名 = iniロード("GF", "RIVAL" & i & "NAME", latestFileName)
                前回のスキル = Val(iniロード("GF", "RIVAL" & i & "SKILL", latestFileName))
                プレーヤー名 = Mid(WebBrowser.GateBrowser.Document.GetElementsByTagName("tr")(i).GetElementsByTagName("td")(1).InnerText, 4)
                プレーヤー名 = Left(プレーヤー名, Len(プレーヤー名) - 3)
                スキル = WebBrowser.GateBrowser.Document.GetElementsByTagName("tr")(i).GetElementsByTagName("td")(2).InnerText
                ' A name change is classed as new when nothing was stored, deleted when the slot
                ' is now empty, and renamed otherwise. Renaming keeps the old stored skill.
                If プレーヤー名 <> 前回のプレーヤー名 Then
                    If 前回のプレーヤー名 = "" Then
                        新規登録フラグ = True
                        EventLogAdd("[GF] RIVAL" & i & " 新規プレーヤーを登録: " & プレーヤー名)
                        ActivityAdd(巡回済フラグ, Date.Now, "GF", プレーヤー名, "RIVAL" & i & " に " & プレーヤー名 & " (スキル" & Format(スキル, "0.00") & ") が新規登録されました。")
                        iniセーブ("GF", "RIVAL" & i & "SKILL", Format(スキル, "0.00"), latestFileName)
                    ElseIf プレーヤー名 = "" Then
                        削除フラグ = True
                        EventLogAdd("[GF] RIVAL" & i & " プレーヤーを削除: " & 前回のプレーヤー名)
                        ActivityAdd(巡回済フラグ, Date.Now, "GF", "(" & 前回のプレーヤー名 & ")", "RIVAL" & i & " のプレーヤー " & 前回のプレーヤー名 & " (スキル" & Format(前回のスキル, "0.00") & ") が削除されました。")
                        iniセーブ("GF", "RIVAL" & i & "SKILL", "", latestFileName)
                    Else
                        プレーヤー名変更フラグ = True
                        EventLogAdd("[GF] RIVAL" & i & " のプレーヤー名変更: " & 前回のプレーヤー名 & " -> " & プレーヤー名)
                        ActivityAdd(巡回済フラグ, Date.Now, "GF", プレーヤー名, 前回のプレーヤー名 & " が " & プレーヤー名 & " にプレーヤー名を変更しました。(RIVAL" & i & ")")
                    End If
                    ' The new name is stored in all three cases. For a deleted slot that is "", so
                    ' the next patrol sees a free slot again.
                    iniセーブ("GF", "RIVAL" & i & "NAME", プレーヤー名, latestFileName)
                    GFDMRivalChanged = True
                End If

                ' Skill is compared only when the slot kept the same player. Otherwise a join or a
                ' leave would read as a skill jump.
                If Not 新規登録フラグ And Not 削除フラグ And Not プレーヤー名変更フラグ Then
                    ' A rise logs, makes an activity entry with a popup, and stores the new value.
                    If スキル > 前回のスキル Then
                        スキル差 = スキル - 前回のスキル
                        EventLogAdd("[GF] RIVAL" & i & " のスキルポイント上昇: " & Format(前回のスキル, "0.00") & " -> " & Format(スキル, "0.00") & " (+" & Format(スキル差, "0.00") & ")")
                        ActivityAdd(巡回済フラグ, Date.Now, "GF", プレーヤー名, "スキルポイント上昇 " & Format(前回のスキル, "0.00") & " -> " & Format(スキル, "0.00") & " (+" & Format(スキル差, "0.00") & ")")
                        iniセーブ("GF", "RIVAL" & i & "SKILL", Format(スキル, "0.00"), latestFileName)
                        GFDMRivalChanged = True
                    ElseIf スキル < 前回のスキル Then
                        スキル差 = 前回のスキル - スキル
                        EventLogAdd("[GF] RIVAL" & i & " のスキルポイント減少: " & Format(前回のスキル, "0.00") & " -> " & Format(スキル, "0.00") & " (-" & Format(スキル差, "0.00") & ")")
                        ' A drop only logs and stores the new value. No ActivityAdd is made and no
                        ' popup is shown.
                        iniセーブ("GF", "RIVAL" & i & "SKILL", Format(スキル, "0.00"), latestFileName)
                        GFDMRivalChanged = True
                    End If
                End If

            Next


            If Not GFDMRivalChanged Then
                EventLogAdd("[GF] ライバルに更新なし")
            End If


            ' Reset so the DM summary reflects DM changes only.
            GFDMRivalChanged = False

            ' Repeats the GF comparison for the DM rival list, using the DM section of Latest.ini.
            WebBrowser.GateBrowser.Navigate("https://p.eagate.573.jp/game/gfdm/gitadora_exchain/p/eam/setting/rival_edit.html?gtype=dm")
            ログイン状態判定(False)
            巡回可否判定()
            If 巡回不可フラグ Then
                巡回終了処理()
                Exit Sub
            End If

            EventLogAdd("[DM] ライバル一覧にアクセス")
            For i = 1 To 5
                新規登録フラグ = False : 削除フラグ = False : プレーヤー名変更フラグ = False
                前回のプレーヤー名 = iniロード("DM", "RIVAL" & i & "NAME", latestFileName)
                前回のスキル = Val(iniロード("DM", "RIVAL" & i & "SKILL", latestFileName))
                プレーヤー名 = Mid(WebBrowser.GateBrowser.Document.GetElementsByTagName("tr")(i).GetElementsByTagName("td")(1).InnerText, 4)
                プレーヤー名 = Left(プレーヤー名, Len(プレーヤー名) - 3)
                スキル = WebBrowser.GateBrowser.Document.GetElementsByTagName("tr")(i).GetElementsByTagName("td")(2).InnerText
                If プレーヤー名 <> 前回のプレーヤー名 Then
                    If 前回のプレーヤー名 = "" Then
                        新規登録フラグ = True
                        EventLogAdd("[DM] RIVAL" & i & " 新規プレーヤーを登録: " & プレーヤー名)
                        ActivityAdd(巡回済フラグ, Date.Now, "DM", プレーヤー名, "RIVAL" & i & " に " & プレーヤー名 & " (スキル" & Format(スキル, "0.00") & ") が新規登録されました。")
                        iniセーブ("DM", "RIVAL" & i & "SKILL", Format(スキル, "0.00"), latestFileName)
                    ElseIf プレーヤー名 = "" Then
                        削除フラグ = True
                        EventLogAdd("[DM] RIVAL" & i & " プレーヤーを削除: " & 前回のプレーヤー名)
                        ActivityAdd(巡回済フラグ, Date.Now, "DM", "(" & 前回のプレーヤー名 & ")", "RIVAL" & i & " のプレーヤー " & 前回のプレーヤー名 & " (スキル" & Format(前回のスキル, "0.00") & ") が削除されました。")
                        iniセーブ("DM", "RIVAL" & i & "SKILL", "", latestFileName)
                    Else
                        プレーヤー名変更フラグ = True
                        EventLogAdd("[DM] RIVAL" & i & " のプレーヤー名変更: " & 前回のプレーヤー名 & " -> " & プレーヤー名)
                        ActivityAdd(巡回済フラグ, Date.Now, "DM", プレーヤー名, 前回のプレーヤー名 & " が " & プレーヤー名 & " にプレーヤー名を変更しました。(RIVAL" & i & ")")
                    End If
                    iniセーブ("DM", "RIVAL" & i & "NAME", プレーヤー名, latestFileName)
                    GFDMRivalChanged = True
                End If

                If Not 新規登録フラグ And Not 削除フラグ And Not プレーヤー名変更フラグ Then
                    If スキル > 前回のスキル Then
                        スキル差 = スキル - 前回のスキル
                        EventLogAdd("[DM] RIVAL" & i & " のスキルポイント上昇: " & Format(前回のスキル, "0.00") & " -> " & Format(スキル, "0.00") & " (+" & Format(スキル差, "0.00") & ")")
                        ActivityAdd(巡回済フラグ, Date.Now, "DM", プレーヤー名, "スキルポイント上昇 " & Format(前回のスキル, "0.00") & " -> " & Format(スキル, "0.00") & " (+" & Format(スキル差, "0.00") & ")")
                        iniセーブ("DM", "RIVAL" & i & "SKILL", Format(スキル, "0.00"), latestFileName)
                        GFDMRivalChanged = True
                    ElseIf スキル < 前回のスキル Then
                        スキル差 = 前回のスキル - スキル
                        EventLogAdd("[DM] RIVAL" & i & " のスキルポイント減少: " & Format(前回のスキル, "0.00") & " -> " & Format(スキル, "0.00") & " (-" & Format(スキル差, "0.00") & ")")
                        iniセーブ("DM", "RIVAL" & i & "SKILL", Format(スキル, "0.00"), latestFileName)
                        GFDMRivalChanged = True
                    End If
                End If
            Next
            If Not GFDMRivalChanged Then
                EventLogAdd("[DM] ライバルに更新なし")
            End If

        Else 'GFをプレイしていないならば
            EventLogAdd("GITADORAをプレイした事がないため、GITADORAの巡回ができませんでした。はじけギュイーン！たたけズンタッタ！君もGITADORAをはじめよう！")
        End If


        '●IIDX
        WebBrowser.GateBrowser.Navigate("https://p.eagate.573.jp/game/2dx/26/djdata/status.html")
        ログイン状態判定(False)
        巡回可否判定()
        If 巡回不可フラグ Then
            巡回終了処理()
            Exit Sub
        End If

        ' Three parallel arrays indexed the same way. The IIDX ID is the Latest.ini key, the name
        ' is for display, and the rival parameter builds the recent-play URL.
        Dim rivalerIIDXID(), rivaler(), rivalerid() As String


        ' "さんのページ" on the status page is taken to mean the user has IIDX data.
        If InStr(WebBrowser.GateBrowser.Document.Body.InnerText, "さんのページ") > 0 Then

            'フォローリスト巡回・取得
            Dim rivaleridnum, k As Integer
            Dim rivaleridbuf As String

            rivaleridnum = 0
            k = 0
            ' Pages the follow list 20 at a time. With 45 follows, offsets 0 and 20 each give 20
            ' rows (total 40, divisible by 20, so continue) and offset 40 gives 5 (total 45),
            ' ending the loop.
            Do
                WebBrowser.GateBrowser.Navigate("https://p.eagate.573.jp/game/2dx/26/rival/rival_follow.html?offset=" & k)
                ログイン状態判定(False)
                巡回可否判定()
                If 巡回不可フラグ Then
                    巡回終了処理()
                    Exit Sub
                End If
                ' When the total is an exact multiple of 20, the next offset shows this message
                ' and the loop ends here.
                If InStr(WebBrowser.GateBrowser.Document.Body.InnerText, "プレーヤーが存在しません") > 0 Then Exit Do

                ' Table rows minus the header row are added to the running total.
                rivaleridnum = rivaleridnum + WebBrowser.GateBrowser.Document.GetElementsByTagName("table")(0).GetElementsByTagName("tr").Count - 1
                ' ReDim Preserve keeps the earlier pages' entries and makes room for the new ones.
                ReDim Preserve rivalerIIDXID(rivaleridnum)
                ReDim Preserve rivaler(rivaleridnum)
                ReDim Preserve rivalerid(rivaleridnum)

                For i = k To rivaleridnum - 1
                    ' Entry i sits on row i Mod 20 + 1 of the current page. For i = 23 on the
                    ' second page that is row 4.
                    rivalerIIDXID(i) = WebBrowser.GateBrowser.Document.GetElementsByTagName("table")(0).GetElementsByTagName("tr")(i Mod 20 + 1).GetElementsByTagName("td")(2).InnerText   'mod対応
                    rivaler(i) = WebBrowser.GateBrowser.Document.GetElementsByTagName("table")(0).GetElementsByTagName("tr")(i Mod 20 + 1).GetElementsByTagName("td")(1).InnerText
                    rivaleridbuf = WebBrowser.GateBrowser.Document.GetElementsByTagName("table")(0).GetElementsByTagName("tr")(i Mod 20 + 1).GetElementsByTagName("td")(1).InnerHtml
                    ' The rival parameter runs from just after "rival=" up to the next double
                    ' quote in the link HTML.
                    rivaleridbuf = Mid(rivaleridbuf, InStr(rivaleridbuf, "rival=") + 6)
                    rivaleridbuf = Left(rivaleridbuf, InStr(rivaleridbuf, """") - 1)
                    rivalerid(i) = rivaleridbuf
                Next

                If rivaleridnum Mod 20 = 0 Then
                    k = k + 20
                Else
                    Exit Do
                End If
            Loop

            ' An empty follow list skips the per-rival loop via IIDXover.
            If rivaleridnum = 0 Then
                EventLogAdd("[IIDX] フォローリストにプレーヤーが存在しませんでした。")
                GoTo IIDXover
            Else
                EventLogAdd("[IIDX] " & rivaleridnum & " 名のフォロー相手を確認しました。")
            End If


            Dim MyBuf, LogStrtmp As String
            For i = 0 To rivaleridnum - 1
                MyBuf = iniロード("IIDX", rivalerIIDXID(i), latestFileName)
                WebBrowser.GateBrowser.Navigate("https://p.eagate.573.jp/game/2dx/26/djdata/music/recent_rival.html?rival=" & rivalerid(i))

                ログイン状態判定(False)
                巡回可否判定()
                If 巡回不可フラグ Then
                    巡回終了処理()
                    Exit Sub
                End If

                If InStr(WebBrowser.GateBrowser.Document.Body.InnerText, "最近プレーした曲(ライバル)") > 0 Then
                    ' The first data row text, minus its first two characters, is the stored and
                    ' compared song value.
                    IIDXNewSong = WebBrowser.GateBrowser.Document.GetElementsByTagName("tr")(1).InnerText
                    IIDXNewSong = Mid(IIDXNewSong, 3)
                    IIDXNewSong = UnicodeをSJISに変換(IIDXNewSong)

                    LogStrtmp = "[IIDX] " & rivaler(i) & " さんのデータにアクセス"
                    If IIDXNewSong = MyBuf Then
                        LogStrtmp = LogStrtmp & " (更新なし)"
                    Else
                        LogStrtmp = LogStrtmp & " (更新あり) " & IIDXNewSong
                        ' A first sighting is logged with リアルタイム False, like the DDR case.
                        If MyBuf = "" Then
                            ActivityAdd(False, Date.Now, "IIDX", rivaler(i), IIDXNewSong & " をプレイ")
                            iniセーブ("IIDX", rivalerIIDXID(i), IIDXNewSong, latestFileName)
                        Else
                            ActivityAdd(巡回済フラグ, Date.Now, "IIDX", rivaler(i), IIDXNewSong & " をプレイ")
                            iniセーブ("IIDX", rivalerIIDXID(i), IIDXNewSong, latestFileName)
                        End If
                    End If
                    EventLogAdd(LogStrtmp)
                Else
                    EventLogAdd("[IIDX] " & rivaler(i) & " のプレーデータが存在しませんでした。")
                End If
            Next
IIDXover:

        Else 'IIDXをプレイしていないならば
            EventLogAdd("IIDXをプレイした事がないため、IIDXの巡回ができませんでした。")
        End If


        '●LR2
        Dim LR2Buf As String, LR2Lognew As String, LR2LogStr As String

        ' LR2 is another site, so login checks are not used. The loop waits for the page itself,
        ' and a failed page is only logged.
        For i = 0 To 9
            ' Val(...) <> 0 skips the empty slots, which load as 0.
            If IsNumeric(iniLR2er(i)) And Val(iniLR2er(i)) <> 0 Then
                LR2Buf = iniロード("LR2", iniLR2er(i), latestFileName)
                WebBrowser.GateBrowser.Navigate("http://www.dream-pro.info/~lavalse/LR2IR/search.cgi?mode=mylist&sort=recent&playerid=" & iniLR2er(i))
                While WebBrowser.GateBrowser.ReadyState <> WebBrowserReadyState.Complete
                    System.Windows.Forms.Application.DoEvents()
                End While

                ' The text "タイトル" on the page is taken to mean a play list was returned.
                If InStr(WebBrowser.GateBrowser.Document.Body.InnerText, "タイトル") > 0 Then

                    ' The last seven characters of the h3 heading are dropped to leave the player
                    ' name.
                    LR2Name = WebBrowser.GateBrowser.Document.GetElementsByTagName("h3")(0).InnerText
                    LR2Name = Left(LR2Name, Len(LR2Name) - 7)
                    'すいません。新クソLR2IRが複数一覧に対応してなくてだめです
                    LR2Lognew = "[LR2] " & LR2Name & " さんのデータにアクセス"

                    ' Only row 1, the most recent play, is read.
                    LR2タイトル = UnicodeをSJISに変換(WebBrowser.GateBrowser.Document.GetElementsByTagName("tr")(1).GetElementsByTagName("td")(1).InnerText)
                    LR2クリア = WebBrowser.GateBrowser.Document.GetElementsByTagName("tr")(1).GetElementsByTagName("td")(2).InnerText
                    LR2プレイ回数 = WebBrowser.GateBrowser.Document.GetElementsByTagName("tr")(1).GetElementsByTagName("td")(3).InnerText

                    ' Title, clear and play count are joined, so a replay of the same song still
                    ' differs through the count.
                    LR2LogStr = LR2タイトル & "," & LR2クリア & "," & LR2プレイ回数


                    If LR2LogStr = LR2Buf Then
                        LR2Lognew = LR2Lognew & " (更新なし)"
                    Else
                        LR2Lognew = LR2Lognew & " (更新あり) " & LR2LogStr
                        If LR2Buf = "" Then
                            ActivityAdd(False, Date.Now, "LR2", LR2Name, LR2タイトル & " をプレイ [" & LR2クリア & " / プレイ回数 " & LR2プレイ回数 & " 回]")
                            iniセーブ("LR2", iniLR2er(i), LR2LogStr, latestFileName)
                        Else
                            ActivityAdd(巡回済フラグ, Date.Now, "LR2", LR2Name, LR2タイトル & " をプレイ [" & LR2クリア & " / プレイ回数 " & LR2プレイ回数 & " 回]")
                            iniセーブ("LR2", iniLR2er(i), LR2LogStr, latestFileName)
                        End If
                    End If
                    EventLogAdd(LR2Lognew)

                Else
                    EventLogAdd("[LR2] " & i + 1 & "人目のLR2ID " & iniLR2er(i) & " のプレイデータ取得に失敗しました。")
                End If
            End If
        Next


        '●最終更新時刻を上書き
        lastUpdate = Date.Now
        ' Stored only after a patrol that reached this point. Early exits leave the earlier time,
        ' so the next 10-minute check measures from the last complete patrol.
        iniセーブ("UPDATE", "DATETIME", lastUpdate, latestFileName)
        RivalWatcher.Status_最終更新.Text = lastUpdate

        巡回終了処理()

    End Sub

    ''' <summary>
    ''' Result of the last 巡回可否判定. It is read right after each call.
    ''' </summary>
    Private 巡回不可フラグ As Boolean

    ''' <summary>
    ''' Reads the flags set by the latest ログイン状態判定 and the status label. Any of the three conditions
    ''' stops the patrol, and an NG login also stops monitoring.
    ''' </summary>
    Private Sub 巡回可否判定()
        巡回不可フラグ = False
        If メンテ中フラグ Then
            EventLogAdd("eAMUSEMENTがメンテナンス中のため、巡回を中断します")
            巡回不可フラグ = True
        End If

        If ログイン認識失敗フラグ Then
            EventLogAdd("ログイン認識に失敗したため、巡回を中断します")
            巡回不可フラグ = True
        End If

        If RivalWatcher.Status_GATEログイン.Text = "NG" Or _
            RivalWatcher.Status_GATEログイン.Text = "NG(メンテ中)" Then
            EventLogAdd("GATEにログインできていないため、巡回を中断します")
            RivalWatcher.監視ストップ()
            巡回不可フラグ = True
        End If
    End Sub

    ''' <summary>
    ''' Restores the labels and buttons changed by 巡回開始. It runs on every exit path.
    ''' </summary>
    Private Sub 巡回終了処理()
        RivalWatcher.Status_次の更新Name.Text = "次の更新まであと"
        RivalWatcher.Status_秒.Text = "秒"
        ' The countdown resumes only when monitoring is on. Otherwise "--" is shown and logout is
        ' allowed again.
        If RivalWatcher.Status_監視状態.Text = "監視中!!" Then    '前回の処理が起動時1回目の場合用
            ' The saved countdown text is compared as a number. A saved "3" becomes 5, so the next
            ' patrol never starts less than five seconds later.
            If 次の更新Temp < 5 Then 次の更新Temp = 5
            RivalWatcher.Status_次の更新.Text = 次の更新Temp : RivalWatcher.Timer.Enabled = True
        Else
            RivalWatcher.Status_次の更新.Text = "--"
            RivalWatcher.Btn_GATEログアウト.Enabled = True
        End If

        ' "Rbtn_GATEログイン表示更新の代わり"
        If RivalWatcher.Status_GATEログイン.Text = "OK" Or RivalWatcher.Status_GATEログイン.Text = "OK(メンテ中)" Then
            ' Monitoring can be toggled only while the login label shows OK.
            RivalWatcher.Btn_監視切替.Enabled = True : RivalWatcher.Menu_監視切替.Enabled = True
        End If

        ' Patrol-now is re-enabled whatever the login state.
        RivalWatcher.Btn_今すぐ巡回.Enabled = True
        EventLogAdd("巡回終了")
    End Sub

#End Region

#Region "Activity"

    ''' <summary>
    ''' Adds one activity row at the top of Lv_Activity. Unless 初回ロード is set, it also appends a CSV
    ''' line and shows the matching popup with sound. The popup text comes from module fields that
    ''' 巡回開始 set for the current rival, not from the parameters.
    ''' </summary>
    Public Sub ActivityAdd(ByVal リアルタイム As Boolean, ByVal 更新日時 As Date, ByVal 機種 As String, ByVal カードネーム As String, ByVal できごと As String, Optional ByVal 初回ロード As Boolean = False)

        カードネーム = Replace(カードネーム, ",", "，")
        できごと = Replace(できごと, ",", "，")


        With RivalWatcher.Lv_Activity
            ' Replayed rows get an empty marker and normal weight. New rows get "■" in bold.
            If 初回ロード Then
                .Items.Insert(0, "")
            Else
                .Items.Insert(0, "■")
                .Items(0).Font = New Font(.Items(0).Font, FontStyle.Bold)
            End If
            ' Real-time entries show the plain time. Otherwise the time is bracketed, since the
            ' change happened at some point before this patrol.
            If リアルタイム Then
                .Items(0).SubItems.Add(更新日時.ToString("MM/dd(ddd) HH:mm"))
            Else
                .Items(0).SubItems.Add(更新日時.ToString("(MM/dd(ddd) HH:mm)"))
            End If

            .Items(0).SubItems.Add(機種)
            .Items(0).SubItems.Add(カードネーム)
            .Items(0).SubItems.Add(できごと)

            ' The row colour depends on the type tag. Any other tag keeps the default colour.
            Select Case 機種
                Case "DDR"
                    .Items(0).BackColor = Color.FromArgb(224, 255, 255)
                Case "GF"
                    .Items(0).BackColor = Color.FromArgb(255, 240, 208)
                Case "DM"
                    .Items(0).BackColor = Color.FromArgb(224, 255, 224)
                Case "IIDX"
                    .Items(0).BackColor = Color.FromArgb(255, 255, 224)
                Case "LR2"
                    .Items(0).BackColor = Color.FromArgb(224, 224, 224)
            End Select

        End With

        ' Replayed rows are already in the CSV and were shown before, so only the list row is
        ' added.
        If 初回ロード Then
            Exit Sub
        End If

        Try
            ' Opens Activity.csv in append mode with Shift_JIS encoding, creating it when it is
            ' missing.
            Using sw As New System.IO.StreamWriter(activityFileName, _
               True, System.Text.Encoding.GetEncoding("shift_jis"))
                sw.NewLine = vbCrLf

                ' The line is the Boolean as text, the date in the current culture's format, the
                ' type, the name and the event.
                sw.WriteLine(リアルタイム & "," & 更新日時 & "," & 機種 & "," & カードネーム & "," & できごと)

            End Using

        Catch ex As System.IO.FileNotFoundException
            ' FileNotFoundException derives from IOException, so it must be caught first to get
            ' its own message.
            EventLogAdd("Activity.csv が見つからないので、CSVに書き出せませんでした。")
            Exit Sub
        Catch ex As System.IO.IOException
            EventLogAdd("Activity.csv がロックされているので、CSVに書き出せませんでした。(Excelで開いてるんじゃね？)")
            Exit Sub
        Catch ex As System.UnauthorizedAccessException
            EventLogAdd("Activity.csv のアクセスに必要な許可がないので、CSVに書き出せませんでした。")
            Exit Sub
        End Try

        ' Only the first matching type shows a popup, and only when that type's popup setting is
        ' on. Sound also needs its own setting.
        If iniDdrPopUp And 機種 = "DDR" Then

            If リアルタイム Then
                Frm_ポップアップ.Lbl_更新時刻.Text = 更新日時.ToString("MM/dd HH:mm")
            Else
                Frm_ポップアップ.Lbl_更新時刻.Text = 更新日時.ToString("(MM/dd HH:mm)")
            End If
            Frm_ポップアップ.Lbl_1行目.Text = カードネーム & " が DDR をプレイ"
            Frm_ポップアップ.Lbl_2行目.Text = 曲名
            Frm_ポップアップ.Lbl_3行目.Text = " (" & 難易度 & ") [" & ランク & " / " & スコア & "]"
            ポップアップ表示()
            If iniDdrSound Then PlaySound(ddrWavFile)

        ElseIf iniGdPopUp And (機種 = "GF" Or 機種 = "DM") Then

            ' In the GF and DM branch, new and deleted slots show no popup. Only renames and skill
            ' rises do.
            If Not 新規登録フラグ And Not 削除フラグ Then

                If プレーヤー名変更フラグ Then
                    Frm_ポップアップ.Lbl_1行目.Text = 前回のプレーヤー名 & " が "
                    Frm_ポップアップ.Lbl_2行目.Text = プレーヤー名 & " に"
                    Frm_ポップアップ.Lbl_3行目.Text = "プレーヤー名を変更しました。(" & 機種 & ")"
                Else
                    Frm_ポップアップ.Lbl_1行目.Text = プレーヤー名 & " が "
                    Frm_ポップアップ.Lbl_2行目.Text = 機種 & " をプレイ スキルポイント上昇"
                    Frm_ポップアップ.Lbl_3行目.Text = Format(前回のスキル, "0.00") & " -> " & Format(スキル, "0.00") & " (+" & Format(スキル差, "0.00") & ")"
                End If
                If リアルタイム Then
                    Frm_ポップアップ.Lbl_更新時刻.Text = 更新日時.ToString("MM/dd HH:mm")
                Else
                    Frm_ポップアップ.Lbl_更新時刻.Text = 更新日時.ToString("(MM/dd HH:mm)")
                End If
                ポップアップ表示()
                If iniGdSound Then PlaySound(gfdmWavFile)
            End If

        ElseIf iniIIDXPopUP And 機種 = "IIDX" Then

            If リアルタイム Then
                Frm_ポップアップ.Lbl_更新時刻.Text = 更新日時.ToString("MM/dd HH:mm")
            Else
                Frm_ポップアップ.Lbl_更新時刻.Text = 更新日時.ToString("(MM/dd HH:mm)")
            End If
            Frm_ポップアップ.Lbl_1行目.Text = カードネーム & " が IIDX をプレイ"
            Frm_ポップアップ.Lbl_2行目.Text = IIDXNewSong
            Frm_ポップアップ.Lbl_3行目.Text = ""
            ポップアップ表示()
            If iniIIDXSound Then PlaySound(iidxWavFile)

        ElseIf iniLR2PopUp And 機種 = "LR2" Then

            If リアルタイム Then
                Frm_ポップアップ.Lbl_更新時刻.Text = 更新日時.ToString("MM/dd HH:mm")
            Else
                Frm_ポップアップ.Lbl_更新時刻.Text = 更新日時.ToString("(MM/dd HH:mm)")
            End If
            Frm_ポップアップ.Lbl_1行目.Text = LR2Name & " が LR2 をプレイ"
            Frm_ポップアップ.Lbl_2行目.Text = LR2タイトル
            Frm_ポップアップ.Lbl_3行目.Text = LR2クリア & " / プレイ回数: " & LR2プレイ回数
            ポップアップ表示()
            If iniLR2Sound Then PlaySound(lr2WavFile)

        End If

    End Sub

    ''' <summary>
    ''' Shows the popup for the current text. It cancels any fade in progress and restarts the
    ''' five-second auto-close when that setting is on.
    ''' </summary>
    Public Sub ポップアップ表示()
        Frm_ポップアップ.Opacity = 1    'フェードアウト中を表示するケースを考慮して
        Frm_ポップアップ.Timer_Close.Enabled = False
        ' Disabling the timer before enabling it restarts its count, so a second popup gets a full
        ' five seconds.
        If iniAutoClose Then
            Frm_ポップアップ.Timer_AutoClose.Enabled = False

            Frm_ポップアップ.Timer_AutoClose.Interval = 5000    ' 閉じるまで約５秒(5000ms)
            Frm_ポップアップ.Timer_AutoClose.Enabled = True
        End If
        Frm_ポップアップ.Show()
    End Sub

#End Region

#Region "SE再生"

    ''' <summary>
    ''' Holds the most recent player. Each play replaces it.
    ''' </summary>
    Private player As System.Media.SoundPlayer = Nothing

    ''' <summary>
    ''' Plays a WAV file. On Error Resume Next means a missing or unreadable file gives no sound and
    ''' no error.
    ''' </summary>
    Private Sub PlaySound(ByVal waveFile As String)
        On Error Resume Next
        player = New System.Media.SoundPlayer(waveFile)

        '再生する
        '読み込みが完了するまで制御が返らない
        player.Play()
    End Sub

#End Region

#Region "Activityのポップアップの項"

    ''' <summary>
    ''' True when the user's stored GF or DM skill is at least 8500. A missing value reads as "",
    ''' Val gives 0, and the result is the Boolean default, False.
    ''' </summary>
    Public Function 虹ネームチェック() As Boolean
        If Val(iniロード("GF", "MYSKILL", latestFileName)) >= 8500 Then 虹ネームチェック = True
        If Val(iniロード("DM", "MYSKILL", latestFileName)) >= 8500 Then 虹ネームチェック = True
    End Function

#End Region

#Region "Unicode to SJIS"

    ''' <summary>
    ''' Round-trips text through code page 932. The encoder replaces each character that Shift_JIS
    ''' cannot hold with a space, so names and titles always fit the Shift_JIS CSV, and stored and
    ''' compared values are built the same way.
    ''' </summary>
    Public Function UnicodeをSJISに変換(ByVal 文字列 As String) As String
        Dim byteSjis As Byte()

        ' Unicodeコードの文字列をSJIS文字コードのバイト配列へと変換
        byteSjis = System.Text.Encoding.GetEncoding(932, New System.Text.EncoderReplacementFallback(" "), System.Text.DecoderFallback.ReplacementFallback).GetBytes(文字列)

        ' SJIS文字コードのバイト配列を文字列へ再変換
        Return System.Text.Encoding.GetEncoding(932).GetString(byteSjis)

    End Function
#End Region


End Module
