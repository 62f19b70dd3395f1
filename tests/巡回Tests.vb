' 巡回: DDR、GITADORA GF/DM、IIDX、LR2、メンテナンスとサインアウト、カウントダウン、ポップアップ
Public Class 巡回Tests
    Inherits 画面のテスト

    ''' <summary>
    ''' PerformClick raises Click on this thread, so the assertions after each call expect the
    ''' patrol to be over when it returns.
    ''' </summary>
    Private Function 巡回() As Global.RivalWatcher.RivalWatcher
        メイン().Btn_今すぐ巡回.PerformClick()
        Return メイン()
    End Function

    ''' <summary>
    ''' Joins SubItems 1, 3 and 4 of each row whose SubItems 2 is the game, in list order; a DDR row
    ''' gives its time, ALICE and her play.
    ''' </summary>
    Private Function 行(ByVal 機種 As String) As List(Of String)
        Return メイン().Lv_Activity.Items.Cast(Of ListViewItem)().Where(Function(r) r.SubItems(2).Text = 機種) _
            .Select(Function(r) r.SubItems(1).Text & " " & r.SubItems(3).Text & " " & r.SubItems(4).Text).ToList()
    End Function

    ''' <summary>
    ''' An empty third line leaves a trailing |, as in the IIDX test.
    ''' </summary>
    Private Function ポップアップ() As String
        With MyProject.Forms.Frm_ポップアップ
            Return .Lbl_1行目.Text & "|" & .Lbl_2行目.Text & "|" & .Lbl_3行目.Text
        End With
    End Function

    <Test> Public Sub DDRの最初の巡回と更新なしと新しいプレー()
        起動()
        巡回()
        ' On the first patrol the row's time is parenthesised, and the data's rank code aa_p shows
        ' as AA+.
        Assert.That(行("DDR"), [Is].EqualTo({"(" & Now.ToString("MM/dd(ddd) HH:mm") & ") ALICE PARANOiA (EXPERT) をプレイ [AA+ / 951230]"}))
        ' The play is stored under the rival's code as song, difficulty, rank, score; the next
        ' patrol on unchanged data logs 更新なし and adds no row.
        Assert.That(iniロード("DDR", "20000001", latestFileName), [Is].EqualTo("PARANOiA, EXPERT, AA+, 951230"))
        巡回()
        StringAssert.Contains("[DDR] ALICE さんのデータにアクセス (更新なし)", ログ())
        Assert.That(行("DDR").Count, [Is].EqualTo(1))

        データ(基本データ.Replace("SONG=PARANOiA", "SONG=MAX 300").Replace("RANK=aa_p", "RANK=aaa"))
        巡回()
        ' Row 0 is the newest: the new song and rank aaa give a second row, this time with an
        ' unparenthesised time.
        Assert.That(行("DDR")(0), [Is].EqualTo(Now.ToString("MM/dd(ddd) HH:mm") & " ALICE MAX 300 (EXPERT) をプレイ [AAA / 951230]"))
        ' Activity.csv is read as Shift_JIS; its last line is the new play, starting with True and
        ' ending with game, rival and text.
        Assert.That(File.ReadAllLines(activityFileName, Text.Encoding.GetEncoding("shift_jis")).Last(), Does.StartWith("True,").And.EndWith(",DDR,ALICE,MAX 300 (EXPERT) をプレイ [AAA / 951230]"))
        Assert.That(ポップアップ(), [Is].EqualTo("ALICE が DDR をプレイ|MAX 300| (EXPERT) [AAA / 951230]"))
        Assert.That(MyProject.Forms.Frm_ポップアップ.Visible, [Is].True)
    End Sub

    <Test> Public Sub 巡回した行は次の起動でも並ぶ()
        起動()
        巡回()
        Dim count = メイン().Lv_Activity.Items.Count
        終了()
        ' A new form instance, made after 終了 cleared the old one, must list the same rows, first
        ' sighting's parenthesised time included.
        Assert.That(起動().Lv_Activity.Items.Count, [Is].EqualTo(count))
        Assert.That(行("DDR"), [Is].EqualTo({"(" & Now.ToString("MM/dd(ddd) HH:mm") & ") ALICE PARANOiA (EXPERT) をプレイ [AA+ / 951230]"}))
    End Sub

    ''' <summary>
    ''' RIVALS is emptied, so ALICE can be found only through the second configured code, 20000001.
    ''' </summary>
    <Test> Public Sub 設定のDDRCODEで巡回し知らないコードはデータなし()
        設定(Sub()
               iniDDRerGATE = False
               iniDDRer(0) = 29999999
               iniDDRer(1) = 20000001
           End Sub)
        データ(基本データ.Replace("RIVALS=20000001", "RIVALS="))
        起動()
        巡回()
        StringAssert.Contains("[DDR] 1人目のDDR-CODE 29999999 は、プレーデータが存在しませんでした。", ログ())
        Assert.That(行("DDR").Single(), Does.EndWith("ALICE PARANOiA (EXPERT) をプレイ [AA+ / 951230]"))
    End Sub

    ''' <summary>
    ''' An empty CODE makes the site answer the DDR play-data page with プレーデータがありません; the patrol
    ''' skips DDR but still reaches GF.
    ''' </summary>
    <Test> Public Sub DDRをプレイしていなければDDRは飛ばす()
        データ(基本データ.Replace("CODE=12345678", "CODE="))
        起動()
        巡回()
        StringAssert.Contains("DDRをプレイした事がないため、DDRの巡回ができませんでした。", ログ())
        Assert.That(行("DDR"), [Is].Empty)
        Assert.That(行("GF"), [Is].Not.Empty)
    End Sub

    <Test> Public Sub 使えないDDRCODEなら巡回をやめる()
        データ(基本データ.Replace("CODE=12345678", "CODE=11061787"))
        起動()
        ' This code makes the patrol show a message box; メッセージ closes it, then the test checks
        ' nothing was listed and the button is usable again.
        StringAssert.Contains("TAROと和解できていない", メッセージ(Sub() 巡回()))
        StringAssert.Contains("巡回を中断します", ログ())
        Assert.That(メイン().Lv_Activity.Items.Count, [Is].EqualTo(0))
        Assert.That(メイン().Btn_今すぐ巡回.Enabled, [Is].True)
    End Sub

    <Test> Public Sub GFのライバルの新規と削除と名前変更とスキルの上下()
        データ(基本データ.Replace("GF1=CAROL,5123.45", "GF1=CAROL,5123.45" & vbLf & "GF2=DAVE,4000.00" & vbLf & "GF3=EVE,3000.00" & vbLf & "GF4=FAY,2000.00"))
        起動()
        巡回()
        ' GF1 to GF4 are all new on the first patrol; Latest.ini also keeps the player's own name
        ' and both skills.
        Assert.That(行("GF").Last(), Does.EndWith("CAROL RIVAL1 に CAROL (スキル5123.45) が新規登録されました。"))
        Assert.That(iniロード("GF", "MYNAME", latestFileName), [Is].EqualTo("PLAYER"))
        Assert.That(iniロード("GF", "MYSKILL", latestFileName), [Is].EqualTo("8612.50"))
        Assert.That(iniロード("DM", "MYSKILL", latestFileName), [Is].EqualTo("4210.00"))

        データ(基本データ.Replace("GF1=CAROL,5123.45", "GF2=DAVID,4000.00" & vbLf & "GF3=EVE,3100.50" & vbLf & "GF4=FAY,1999.00" & vbLf & "GF5=GUS,1000.00"))
        Dim 前 = 行("GF").Count
        巡回()
        ' Keeps the rows this patrol added at the top, drops 'MM/dd(ddd) HH:mm ' by skipping four
        ' characters past the first colon, and reverses them into oldest-first order.
        Dim 新 = 行("GF").Take(行("GF").Count - 前).Select(Function(r) r.Substring(r.IndexOf(":") + 4)).Reverse().ToList()
        Assert.That(新, [Is].EqualTo({
            "(CAROL) RIVAL1 のプレーヤー CAROL (スキル5123.45) が削除されました。",
            "DAVID DAVE が DAVID にプレーヤー名を変更しました。(RIVAL2)",
            "EVE スキルポイント上昇 3000.00 -> 3100.50 (+100.50)",
            "GUS RIVAL5 に GUS (スキル1000.00) が新規登録されました。"}))
        ' FAY's drop, 2000.00 -> 1999.00 (-1.00), is only logged and adds no row, which is why
        ' five changed slots give four rows.
        StringAssert.Contains("[GF] RIVAL4 のスキルポイント減少: 2000.00 -> 1999.00 (-1.00)", ログ())
        ' A skill change splits across the popup differently from a play: name, then game and
        ' change, then the figures.
        Assert.That(ポップアップ(), [Is].EqualTo("EVE が |GF をプレイ スキルポイント上昇|3000.00 -> 3100.50 (+100.50)"))
    End Sub

    <Test> Public Sub DMのライバルのスキル上昇()
        起動()
        巡回()
        データ(基本データ.Replace("DM1=ERIN,6001.00", "DM1=ERIN,6002.25"))
        巡回()
        Assert.That(行("DM")(0), Does.EndWith("ERIN スキルポイント上昇 6001.00 -> 6002.25 (+1.25)"))
        StringAssert.Contains("[DM] RIVAL1 のスキルポイント上昇", ログ())
    End Sub

    <Test> Public Sub IIDXは20人ずつ読み新しいプレーを並べる()
        ' 21 codes, 1111-0001 to 1111-0021; the site serves 20 per page from offset, so 1111-0021
        ' appears only on the second page, at offset 20.
        Dim follows = String.Join(",", Enumerable.Range(1, 21).Select(Function(n) "1111-" & n.ToString("0000")))
        Dim 全員 = 基本データ.Replace("FOLLOWS=1111-0001", "FOLLOWS=" & follows) & "[IIDX 1111-0021]" & vbLf & "NAME=ZED" & vbLf & "SONG=Ω [SPA]" & vbLf
        データ(全員)
        起動()
        巡回()
        StringAssert.Contains("[IIDX] 21 名のフォロー相手を確認しました。", ログ())
        ' Only 1111-0001 and 1111-0021 have a SONG, so two rows show that both pages were read.
        Assert.That(行("IIDX").Count, [Is].EqualTo(2))

        データ(全員.Replace("SONG=FLOWER [SPA]", "SONG=FLOWER [SPH]"))
        巡回()
        ' Changing only FRANK's chart from SPA to SPH adds one row, while ZED's unchanged play is
        ' logged as 更新なし.
        Assert.That(行("IIDX")(0), [Is].EqualTo(Now.ToString("MM/dd(ddd) HH:mm") & " FRANK FLOWER [SPH] をプレイ"))
        StringAssert.Contains("[IIDX] ZED さんのデータにアクセス (更新なし)", ログ())
        Assert.That(ポップアップ(), [Is].EqualTo("FRANK が IIDX をプレイ|FLOWER [SPH]|"))
    End Sub

    <Test> Public Sub LR2の新しいプレーと知らないID()
        設定(Sub()
               iniLR2er(0) = 9999
               iniLR2er(1) = 1001
           End Sub)
        起動()
        巡回()
        ' The data has no [LR2 9999] section, so the first ID yields only this log line.
        StringAssert.Contains("[LR2] 1人目のLR2ID 9999 のプレイデータ取得に失敗しました。", ログ())
        データ(基本データ.Replace("COUNT=42", "COUNT=43"))
        巡回()
        Assert.That(行("LR2")(0), [Is].EqualTo(Now.ToString("MM/dd(ddd) HH:mm") & " HEIDI 星の器 をプレイ [HARD CLEAR / プレイ回数 43 回]"))
        ' LR2 plays are stored with no spaces after the commas, unlike DDR.
        Assert.That(iniロード("LR2", "1001", latestFileName), [Is].EqualTo("星の器,HARD CLEAR,43"))
        Assert.That(ポップアップ(), [Is].EqualTo("HEIDI が LR2 をプレイ|星の器|HARD CLEAR / プレイ回数: 43"))
    End Sub

    <Test> Public Sub メンテナンス中は巡回せずログイン状態にメンテ中と出す()
        起動()
        データ(基本データ.Replace("MAINTENANCE=0", "MAINTENANCE=1"))
        巡回()
        Assert.That(メイン().Status_GATEログイン.Text, [Is].EqualTo("OK(メンテ中)"))
        StringAssert.Contains("eAMUSEMENTがメンテナンス中のため、巡回を中断します", ログ())
        Assert.That(メイン().Lv_Activity.Items.Count, [Is].EqualTo(0))
        サインアウト()
        巡回開始()
        ' The site answers /game/ pages with its maintenance notice whether signed in or not, so
        ' only OK turns to NG after sign-out.
        Assert.That(メイン().Status_GATEログイン.Text, [Is].EqualTo("NG(メンテ中)"))
    End Sub

    <Test> Public Sub サインアウトしていれば巡回も監視もやめる()
        起動().Btn_監視切替.PerformClick()
        サインアウト()
        巡回()
        Assert.That(メイン().Status_GATEログイン.Text, [Is].EqualTo("NG"))
        Assert.That(メイン().Status_監視状態.Text, [Is].EqualTo("停止"))
        StringAssert.Contains("GATEにログインできていないため、巡回を中断します", ログ())
    End Sub

    <Test> Public Sub カウントが0になると巡回しインターバルから数え直す()
        設定(Sub() iniMainteThrough = False)
        Dim main = 起動()
        main.Btn_監視切替.PerformClick()
        ' Setting the count to 1 makes the next tick reach zero; the label reading 60 again shows
        ' a patrol ran and the count restarted.
        main.Status_次の更新.Text = 1
        Assert.That(待つ(Function() main.Status_次の更新.Text = "60", 5000), [Is].True)
        StringAssert.Contains("巡回終了", ログ())
        Assert.That(行("DDR"), [Is].Not.Empty)
    End Sub

    <Test> Public Sub ポップアップの文字で画面を戻しほかで閉じ自動でも閉じる()
        設定(Sub() iniAutoClose = True)
        Dim main = 起動()
        main.WindowState = FormWindowState.Minimized
        main.Visible = False
        巡回開始()
        Dim popup = MyProject.Forms.Frm_ポップアップ
        Assert.That(popup.Visible, [Is].True)
        起こす(popup.Lbl_2行目, "OnClick", EventArgs.Empty)
        Assert.That(main.Visible, [Is].True)
        Assert.That(main.WindowState, [Is].EqualTo(FormWindowState.Normal))
        Assert.That(popup.Visible, [Is].False)

        ' With main hidden again, a click on the popup's form itself closes the popup but leaves
        ' main hidden.
        main.Visible = False
        ポップアップ表示()
        起こす(MyProject.Forms.Frm_ポップアップ, "OnClick", EventArgs.Empty)
        Assert.That(main.Visible, [Is].False)
        Assert.That(MyProject.Forms.Frm_ポップアップ.Visible, [Is].False)

        ポップアップ表示()
        popup = MyProject.Forms.Frm_ポップアップ
        Assert.That(popup.Visible, [Is].True)
        ' With iniAutoClose set to True, the third popup must hide on its own within 8000 ms.
        Assert.That(待つ(Function() Not popup.Visible, 8000), [Is].True)
    End Sub

End Class
