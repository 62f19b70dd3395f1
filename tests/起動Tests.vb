' 起動、GATEログイン状態、ログイン・ログアウト、監視の切り替え
Public Class 起動Tests
    Inherits 画面のテスト

    <Test> Public Sub Configがなければ既定値を保存し次の起動で読む()
        Dim main = 起動()
        ' With no config file, startup writes the defaults, including INTERVAL=60, and logs that
        ' the file was not found.
        Assert.That(File.ReadAllText(iniFileName), Does.Contain("INTERVAL=60"))
        StringAssert.Contains("Config.ini ファイルが見つかりませんでした", ログ())
        終了()
        ' The interval is zeroed before the restart, so reading 60 proves it was loaded from the
        ' saved file.
        iniInterval = 0
        main = 起動()
        Assert.That(iniInterval, [Is].EqualTo(60))
        StringAssert.Contains("Config.ini ファイルから設定をロードしました", ログ())
    End Sub

    <Test> Public Sub Latestの最終更新を表示する()
        File.WriteAllText(latestFileName, "[UPDATE]" & vbCrLf & "DATETIME=2026/01/02 03:04:05" & vbCrLf)
        Dim main = 起動()
        ' The DATETIME value appears in the status bar in the current culture's date format.
        Assert.That(main.Status_最終更新.Text, [Is].EqualTo(CStr(#1/2/2026 3:04:05 AM#)))
    End Sub

    <Test> Public Sub Activityの行を機種の色で並べる()
        ' Each record is a flag, a timestamp, a game, a name and a text, in shift_jis. The
        ' trailing blank line yields no row.
        File.WriteAllText(activityFileName, "True,2026/01/02 03:04:05,DDR,ALICE,PARANOiA をプレイ" & vbCrLf &
                                            "False,2026/01/02 03:05:00,GF,CAROL,スキルポイント上昇" & vbCrLf & vbCrLf,
                          Text.Encoding.GetEncoding("shift_jis"))
        Dim rows = 起動().Lv_Activity.Items
        Assert.That(rows.Count, [Is].EqualTo(2))
        ' The later CAROL entry is listed first, so rows are newest first.
        Assert.That(rows(0).SubItems(3).Text, [Is].EqualTo("CAROL"))
        Assert.That(rows(0).SubItems(1).Text, Does.StartWith("("))
        ' GF rows get a light orange background, and DDR rows get light cyan.
        Assert.That(rows(0).BackColor, [Is].EqualTo(Color.FromArgb(255, 240, 208)))
        Assert.That(rows(1).SubItems(4).Text, [Is].EqualTo("PARANOiA をプレイ"))
        Assert.That(rows(1).BackColor, [Is].EqualTo(Color.FromArgb(224, 255, 255)))
    End Sub

    <Test> Public Sub サインイン中はOKで監視と更新のボタンが使える()
        Dim main = 起動()
        Assert.That(main.Status_GATEログイン.Text, [Is].EqualTo("OK"))
        Assert.That(main.Btn_GATEログイン.Enabled, [Is].False)
        ' When signed in, only login is disabled, while watching, patrol and logout are enabled.
        Assert.That(main.Btn_監視切替.Enabled And main.Btn_今すぐ巡回.Enabled And main.Btn_GATEログアウト.Enabled, [Is].True)
    End Sub

    <Test> Public Sub サインアウト中はNGでログインのボタンだけが使える()
        サインアウト()
        Dim main = 起動()
        Assert.That(main.Status_GATEログイン.Text, [Is].EqualTo("NG"))
        Assert.That(main.Btn_GATEログイン.Enabled, [Is].True)
        ' When signed out, the state is reversed: only login is enabled.
        Assert.That(main.Btn_監視切替.Enabled Or main.Btn_今すぐ巡回.Enabled Or main.Btn_GATEログアウト.Enabled, [Is].False)
    End Sub

    <Test> Public Sub 自動監視スタートはサインイン中だけ始まる()
        設定(Sub() iniAutoStart = True)
        Assert.That(起動().Status_監視状態.Text, [Is].EqualTo("監視中!!"))
        終了()
        サインアウト()
        ' With auto-start on, watching begins only when GATE reports a signed-in state. Otherwise
        ' it stays stopped.
        Assert.That(起動().Status_監視状態.Text, [Is].EqualTo("停止"))
    End Sub

    <Test> Public Sub GATEログインはサインインを待って画面を隠す()
        サインアウト()
        Dim main = 起動()
        main.Btn_GATEログイン.PerformClick()
        ' The login button opens the browser window. It hides again after sign-in, within a 5000
        ' wait, and the status turns OK.
        Assert.That(MyProject.Forms.WebBrowser.Visible, [Is].True)
        サインイン()
        Assert.That(待つ(Function() Not MyProject.Forms.WebBrowser.Visible, 5000), [Is].True)
        Assert.That(main.Status_GATEログイン.Text, [Is].EqualTo("OK"))
    End Sub

    <Test> Public Sub GATEログアウトでNGになる()
        Dim main = 起動()
        main.Btn_GATEログアウト.PerformClick()
        Assert.That(main.Status_GATEログイン.Text, [Is].EqualTo("NG"))
        Assert.That(main.Btn_GATEログイン.Enabled, [Is].True)
    End Sub

    <Test> Public Sub 監視の切り替えでカウントダウンする()
        Dim main = 起動()
        main.Btn_監視切替.PerformClick()
        Assert.That(main.Status_監視状態.Text, [Is].EqualTo("監視中!!"))
        Assert.That(main.Btn_監視切替.Text, [Is].EqualTo("監視ストップ"))
        ' Logout stays disabled while watching is running.
        Assert.That(main.Btn_GATEログアウト.Enabled, [Is].False)
        待つ(1500)
        ' After a 1.5-second wait the next-update countdown must read as a number below 5.
        Assert.That(CInt(main.Status_次の更新.Text), [Is].LessThan(5))
        main.Btn_監視切替.PerformClick()
        Assert.That(main.Status_監視状態.Text, [Is].EqualTo("停止"))
        Assert.That(main.Btn_監視切替.Text, [Is].EqualTo("監視スタート"))
        Assert.That(main.Btn_GATEログアウト.Enabled, [Is].True)
    End Sub

End Class
