' テストの支援: 作業フォルダー、スタンドインのサイトのデータとサインイン、画面の起動と終了、メッセージボックス
Imports System.Net

Public Module 支援

    ''' <summary>
    ''' Config.ini, Latest.ini and Activity.csv are all redirected into this one temp folder and
    ''' deleted before each test.
    ''' </summary>
    Public ReadOnly 作業 As String = Path.Combine(Path.GetTempPath(), "rivalwatcher-tests")
    ''' <summary>
    ''' Must end with /, as HttpListener requires of the prefix that Sites registers from the same
    ''' variable; the paths below are appended to it.
    ''' </summary>
    Private ReadOnly サイト As String = Environment.GetEnvironmentVariable("RIVALWATCHER_SITES")

    ''' <summary>
    ''' ID and PASSWORD must match what サインイン posts, or every test starts signed out.
    ''' </summary>
    Public Const 基本データ As String = "[GATE]
ID=player
PASSWORD=password
MAINTENANCE=0
[DDR]
CODE=12345678
RIVALS=20000001
[DDR 20000001]
NAME=ALICE
SONG=PARANOiA
DIFFICULTY=EXPERT
RANK=aa_p
SCORE=951230
[GITADORA]
NAME=PLAYER
GF=8612.50
DM=4210.00
GF1=CAROL,5123.45
DM1=ERIN,6001.00
[IIDX]
NAME=PLAYER
FOLLOWS=1111-0001
[IIDX 1111-0001]
NAME=FRANK
SONG=FLOWER [SPA]
[LR2 1001]
NAME=HEIDI
TITLE=星の器
CLEAR=HARD CLEAR
COUNT=42
"

    ' 各テストの前: 画面を閉じ、作業フォルダーのファイルを消し、基本データでサインインした状態にする
    Public Sub 初期化()
        終了()
        Directory.CreateDirectory(作業)
        iniFileName = Path.Combine(作業, "Config.ini")
        latestFileName = Path.Combine(作業, "Latest.ini")
        activityFileName = Path.Combine(作業, "Activity.csv")
        For Each name In {iniFileName, latestFileName, activityFileName}
            File.Delete(name)
        Next
        ' Globals are reset too, since disposing the forms does not clear them.
        lastUpdate = Nothing
        Array.Clear(iniDDRer, 0, iniDDRer.Length)
        Array.Clear(iniLR2er, 0, iniLR2er.Length)
        データ(基本データ)
        サインイン()
    End Sub

    Public Sub データ(ByVal text As String)
        ' Sites re-reads this file on every request, so new data shows on the next page without
        ' restarting it.
        File.WriteAllText(Environment.GetEnvironmentVariable("RIVALWATCHER_SITES_DATA"), text)
    End Sub

    Public Sub サインイン()
        ' UploadString posts by default; Sites parses the body as a form without checking its
        ' content type.
        Call New WebClient().UploadString(サイト & "gate/p/login.html", "id=player&password=password")
    End Sub

    Public Sub サインアウト()
        Call New WebClient().DownloadString(サイト & "gate/p/logout.html")
    End Sub

    ' 既定の設定に変更を加えて Config.ini に保存する
    Public Sub 設定(Optional ByVal 変更 As Action = Nothing)
        デフォルト値をロード()
        If 変更 IsNot Nothing Then 変更()
        iniファイルにセーブ()
    End Sub

    Public Function メイン() As Global.RivalWatcher.RivalWatcher
        Return MyProject.Forms.RivalWatcher
    End Function

    Public Function 起動() As Global.RivalWatcher.RivalWatcher
        メイン().Show()
        待つ(300)
        Return メイン()
    End Function

    Public Sub 終了()
        ' Checks the backing field, since reading My.Forms' RivalWatcher would create a new form
        ' just to stop its timer.
        If MyProject.Forms.m_RivalWatcher IsNot Nothing Then MyProject.Forms.RivalWatcher.Timer.Enabled = False
        MyProject.Forms.RivalWatcher = Nothing
        MyProject.Forms.Frm_ポップアップ = Nothing
        ' Every open form but the web browser is disposed; ToList copies the list first, because
        ' disposing changes OpenForms.
        For Each form In Application.OpenForms.Cast(Of Form)().Where(Function(f) Not TypeOf f Is Global.RivalWatcher.WebBrowser).ToList()
            form.Dispose()
        Next
        ' The browser survives between tests, hidden and with its timer stopped.
        MyProject.Forms.WebBrowser.Timer.Enabled = False
        MyProject.Forms.WebBrowser.Hide()
    End Sub

    Public Sub 待つ(ByVal ms As Integer)
        Dim until = Now.AddMilliseconds(ms)
        ' Pumps messages so timers and handlers run on this thread while waiting.
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Function 待つ(ByVal 条件 As Func(Of Boolean), ByVal ms As Integer) As Boolean
        Dim until = Now.AddMilliseconds(ms)
        ' The condition is checked before each wait, so a true one returns at once; False comes
        ' only after the time has passed.
        Do Until 条件()
            If Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ' コントロールの保護されたイベントを起こす (OnClick、OnKeyPress など)
    Public Sub 起こす(ByVal target As Object, ByVal name As String, ByVal e As EventArgs)
        target.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Public Function ログ() As String
        Return String.Join(vbLf, メイン().Lb_EventLog.Items.Cast(Of String)())
    End Function

    ' 操作の間に出たメッセージボックスをすべて閉じ、その本文を返す
    Public Function メッセージ(ByVal 操作 As Action) As String
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If form.GetType().Name = "MessageBoxForm" Then
                                           texts.Add(form.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form))
                                           form.Close()
                                       End If
                                   Next
                               End Sub
        ' A modal message box runs its own message loop, so the timer can tick and close it while
        ' 操作 is blocked.
        timer.Start()
        操作()
        timer.Dispose()
        Return String.Join(vbLf, texts)
    End Function

End Module

' 各テストの前に初期化し、後で画面を閉じる
Public MustInherit Class 画面のテスト

    <SetUp> Public Sub SetUp()
        初期化()
    End Sub

    <TearDown> Public Sub TearDown()
        終了()
    End Sub

End Class
