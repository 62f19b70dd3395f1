' 設定画面、バージョン情報とおまけ、イベントログと配置、できごとの一覧と Tweet、タスクトレイ
Imports Microsoft.Win32

Public Class 画面Tests
    Inherits 画面のテスト

    ''' <summary>
    ''' Per-user Windows startup key; the OK test checks that a value named RivalWatcher is added
    ''' here and removed again.
    ''' </summary>
    Private Const RUNキー As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    ''' <summary>
    ''' Shows the form's default instance and returns that same instance. Once OK or Cancel has
    ''' disposed it, the next call builds a fresh form that reloads the saved values, and the cancel
    ''' test depends on this.
    ''' </summary>
    Private Function 設定画面() As Frm_設定
        MyProject.Forms.Frm_設定.Show()
        Return MyProject.Forms.Frm_設定
    End Function

    ''' <summary>
    ''' Returns the ten DDR-CODE boxes in slot order, with index 0 as the first rival, so their
    ''' Enabled state can be checked as one group.
    ''' </summary>
    Private Function DDR欄(ByVal form As Frm_設定) As TextBox()
        Return {form.Txt_DDRer01, form.Txt_DDRer02, form.Txt_DDRer03, form.Txt_DDRer04, form.Txt_DDRer05,
                form.Txt_DDRer06, form.Txt_DDRer07, form.Txt_DDRer08, form.Txt_DDRer09, form.Txt_DDRer10}
    End Function

    ''' <summary>
    ''' Values are set before startup. iniDDRerGATE False selects list mode, iniDDRer(2) belongs in
    ''' the third box, and the unset first slot must show empty rather than 0.
    ''' </summary>
    <Test> Public Sub 設定画面は保存した値を表示する()
        設定(Sub()
               iniInterval = 120
               iniDDRerGATE = False
               iniDDRer(2) = 20000003
               iniLR2er(0) = 1001
               iniAutoClose = True
           End Sub)
        起動()
        Dim form = 設定画面()
        Assert.That(form.Txt_巡回インターバル.Text, [Is].EqualTo("120"))
        Assert.That(form.Radio_DDRerList.Checked, [Is].True)
        Assert.That(form.Txt_DDRer01.Text, [Is].EqualTo(""))
        Assert.That(form.Txt_DDRer03.Text, [Is].EqualTo("20000003"))
        Assert.That(form.Txt_LR2er01.Text, [Is].EqualTo("1001"))
        Assert.That(form.Chk_ポップアップ自動消去.Checked, [Is].True)
        ' This option is not set here, so it comes back checked by default.
        Assert.That(form.Chk_閉じるで最小化.Checked, [Is].True)
    End Sub

    <Test> Public Sub 設定画面は60秒未満と7桁のDDRCODEを拒み何も保存しない()
        起動()
        ' The config file is captured after startup so the final check can prove that a rejected
        ' OK writes nothing.
        Dim saved = File.ReadAllText(iniFileName)
        Dim form = 設定画面()
        form.Txt_巡回インターバル.Text = "59"
        ' 59 is one second below the 60-second minimum.
        StringAssert.Contains("60秒未満", メッセージ(Sub() form.Btn_OK.PerformClick()))
        form.Txt_巡回インターバル.Text = "90"
        ' Seven digits, one fewer than the eight-digit codes used elsewhere, such as 20000003.
        form.Txt_DDRer03.Text = "1234567"
        Dim text = メッセージ(Sub() form.Btn_OK.PerformClick())
        StringAssert.Contains("3人目のDDR-CODEが正しくありません。", text)
        ' Only the faulty slot is named. The empty first slot is not reported, so blank slots pass
        ' validation.
        StringAssert.DoesNotContain("1人目", text)
        ' After both rejections the in-memory interval keeps its default of 60 and the form stays
        ' open.
        Assert.That(iniInterval, [Is].EqualTo(60))
        Assert.That(File.ReadAllText(iniFileName), [Is].EqualTo(saved))
        Assert.That(form.Visible, [Is].True)
    End Sub

    <Test> Public Sub 設定画面のOKは保存しスタートアップを登録し外す()
        起動()
        Dim form = 設定画面()
        form.Txt_巡回インターバル.Text = "90"
        form.Txt_DDRer01.Text = "20000001"
        form.Chk_起動時に開く.Checked = True
        form.Btn_OK.PerformClick()
        ' A successful OK closes and disposes the form.
        Assert.That(form.IsDisposed, [Is].True)
        Assert.That(iniロード数値("WATCH", "INTERVAL", iniFileName), [Is].EqualTo(90))
        ' The first DDR box is stored as RIVAL01 in section DDR, next to INTERVAL in section
        ' WATCH.
        Assert.That(iniロード数値("DDR", "RIVAL01", iniFileName), [Is].EqualTo(20000001))
        Assert.That(Registry.CurrentUser.OpenSubKey(RUNキー).GetValue("RivalWatcher"), [Is].Not.Null)

        ' The previous instance was disposed, so this call opens a new one.
        form = 設定画面()
        form.Chk_起動時に開く.Checked = False
        form.Btn_OK.PerformClick()
        ' Unchecking stores STARTUP=0 under WINDOWS and deletes the Run value.
        Assert.That(iniロード数値("WINDOWS", "STARTUP", iniFileName), [Is].EqualTo(0))
        Assert.That(Registry.CurrentUser.OpenSubKey(RUNキー).GetValue("RivalWatcher"), [Is].Null)
    End Sub

    <Test> Public Sub 設定画面のキャンセルは変更を捨てる()
        起動()
        Dim form = 設定画面()
        form.Txt_巡回インターバル.Text = "300"
        form.Btn_キャンセル.PerformClick()
        Assert.That(form.IsDisposed, [Is].True)
        ' Cancel discards the 300, so both the in-memory value and a newly opened form still show
        ' 60.
        Assert.That(iniInterval, [Is].EqualTo(60))
        Assert.That(設定画面().Txt_巡回インターバル.Text, [Is].EqualTo("60"))
    End Sub

    <Test> Public Sub DDRのラジオボタンで欄を切り替え数字だけ入力できる()
        起動()
        Dim form = 設定画面()
        form.Radio_DDRerList.Checked = True
        ' In list mode all ten boxes are enabled. Switching to GATE mode disables every one of
        ' them.
        Assert.That(DDR欄(form).All(Function(box) box.Enabled), [Is].True)
        form.Radio_DDRerGATE.Checked = True
        Assert.That(DDR欄(form).Any(Function(box) box.Enabled), [Is].False)

        ' Each key goes to the interval box's OnKeyPress. Only the letter is swallowed (Handled
        ' True), while the digit and Backspace get through.
        For Each key In {"a"c, "5"c, ControlChars.Back}
            Dim e As New KeyPressEventArgs(key)
            起こす(form.Txt_巡回インターバル, "OnKeyPress", e)
            Assert.That(e.Handled, [Is].EqualTo(key = "a"c), key)
        Next
        ' Clearing the box does not leave it empty: the default 60 is put back.
        form.Txt_巡回インターバル.Text = ""
        Assert.That(form.Txt_巡回インターバル.Text, [Is].EqualTo("60"))
    End Sub

    ''' <summary>
    ''' The version status label stays sunken while the version window is open. Closing that window
    ''' with OK raises the label again.
    ''' </summary>
    <Test> Public Sub バージョン情報からおまけを開き閉じると元に戻る()
        Dim main = 起動()
        main.Status_バージョン情報.PerformClick()
        Assert.That(main.Status_バージョン情報.BorderStyle, [Is].EqualTo(Border3DStyle.Sunken))
        Dim version = MyProject.Forms.Frm_バージョン情報
        Assert.That(version.Visible, [Is].True)
        version.Btn_おまけ.PerformClick()
        Assert.That(MyProject.Forms.Frm_おまけ.Visible, [Is].True)
        version.Btn_OK.PerformClick()
        Assert.That(main.Status_バージョン情報.BorderStyle, [Is].EqualTo(Border3DStyle.Raised))
    End Sub

    ''' <summary>
    ''' GF at 8499.99 is just under the threshold and DM is far under it, so the button stays
    ''' disabled.
    ''' </summary>
    <Test> Public Sub 虹ネームはスキル8500以上で開け名前を表示する()
        起動()
        File.WriteAllText(latestFileName, "[GF]" & vbCrLf & "MYNAME=PLAYER" & vbCrLf & "MYSKILL=8499.99" & vbCrLf & "[DM]" & vbCrLf & "MYSKILL=1000.00" & vbCrLf)
        MyProject.Forms.Frm_おまけ.Show()
        Assert.That(MyProject.Forms.Frm_おまけ.Btn_虹ネーム.Enabled, [Is].False)
        ' Setting the default instance to Nothing disposes it, so the next Show creates a form
        ' that rereads the Latest file.
        MyProject.Forms.Frm_おまけ = Nothing

        ' Raising only DM to exactly 8500.00 enables the button, so the limit is inclusive and one
        ' game reaching it is enough.
        iniセーブ("DM", "MYSKILL", "8500.00", latestFileName)
        MyProject.Forms.Frm_おまけ.Show()
        Assert.That(MyProject.Forms.Frm_おまけ.Btn_虹ネーム.Enabled, [Is].True)
        MyProject.Forms.Frm_おまけ.Btn_虹ネーム.PerformClick()
        ' The rainbow-name window is not a default instance, so it is found among the open forms,
        ' and exactly one must exist.
        Dim rainbow = Application.OpenForms.OfType(Of Frm_虹ネーム)().Single()
        Assert.That(rainbow.Lbl_名前.Text, [Is].EqualTo("PLAYER"))
        StringAssert.Contains("8500.00", rainbow.Lbl_DMスキル.Text)
    End Sub

    <Test> Public Sub イベントログの表示切替と画面の幅に合わせた配置()
        Dim main = 起動()
        main.Status_イベントログ.PerformClick()
        Assert.That(main.Lb_EventLog.Visible, [Is].False)
        Assert.That(main.Status_イベントログ.BorderStyle, [Is].EqualTo(Border3DStyle.Raised))
        ' With the log hidden, the activity list fills down to the form height minus 104. Showing
        ' the log shrinks it to minus 243 and places the log at minus 175.
        Assert.That(main.Lv_Activity.Height, [Is].EqualTo(main.Height - 104))
        main.Status_イベントログ.PerformClick()
        Assert.That(main.Lb_EventLog.Visible, [Is].True)
        Assert.That(main.Status_イベントログ.BorderStyle, [Is].EqualTo(Border3DStyle.Sunken))
        Assert.That(main.Lv_Activity.Height, [Is].EqualTo(main.Height - 243))
        Assert.That(main.Lb_EventLog.Top, [Is].EqualTo(main.Height - 175))

        ' At width 700 the list is 18 pixels narrower than the form. The last-update items are
        ' hidden first, while the event-log item stays.
        main.Width = 700
        Assert.That(main.Lv_Activity.Width, [Is].EqualTo(682))
        Assert.That(main.Status_最終更新.Available Or main.Status_最終更新Name.Available, [Is].False)
        Assert.That(main.Status_イベントログ.Available, [Is].True)
        ' At 560 the event-log item is hidden as well, and the version item remains.
        main.Width = 560
        Assert.That(main.Status_イベントログ.Available, [Is].False)
        Assert.That(main.Status_バージョン情報.Available, [Is].True)
    End Sub

    <Test> Public Sub 選んだ行は既読になりTweetは三つの場合に断る()
        Dim main = 起動()
        ' The first of three refusals: Tweet with no row selected.
        StringAssert.Contains("行を選択してからクリックしてね。", メッセージ(Sub() main.Btn_Tweet.PerformClick()))
        main.Btn_今すぐ巡回.PerformClick()
        Dim row = main.Lv_Activity.Items(0)
        ' A new row is marked ■. Selecting it clears the mark and the bold font, which marks it as
        ' read.
        Assert.That(row.Text, [Is].EqualTo("■"))
        row.Selected = True
        Assert.That(row.Text, [Is].EqualTo(""))
        Assert.That(row.Font.Bold, [Is].False)
        ' The second refusal applies to this selected row.
        StringAssert.Contains("リアルタイム更新ではないため", メッセージ(Sub() main.Btn_Tweet.PerformClick()))

        データ(基本データ.Replace("GF1=CAROL,5123.45", "GF1=CAROL,5123.45" & vbLf & "GF2=DAVE,4000.00"))
        ' Adds a second GF rival, DAVE, and patrols again so DAVE gets a row of his own.
        main.Btn_今すぐ巡回.PerformClick()
        row.Selected = False
        ' Column 3 holds the rival name. DAVE's row produces the third refusal, with this exact
        ' text.
        main.Lv_Activity.Items.Cast(Of ListViewItem)().First(Function(r) r.SubItems(3).Text = "DAVE").Selected = True
        Assert.That(メッセージ(Sub() main.Btn_Tweet.PerformClick()), [Is].EqualTo("選択している行はツイートできません。"))
    End Sub

    <Test> Public Sub 閉じるでタスクトレイに入りメニューとダブルクリックで戻る()
        Dim main = 起動()
        main.Close()
        ' With close-to-minimize on by default, Close only hides the form and shows the tray icon.
        Assert.That(main.IsDisposed Or main.Visible, [Is].False)
        Assert.That(main.NotifyIcon.Visible, [Is].True)
        main.Menu_監視切替.PerformClick()
        Assert.That(main.Status_監視状態.Text, [Is].EqualTo("監視中!!"))
        起こす(main.NotifyIcon, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.That(main.Visible, [Is].True)
        Assert.That(main.NotifyIcon.Visible, [Is].False)

        ' With the option off, Close really closes and disposes the form.
        iniCloseToMinimize = False
        main.Close()
        Assert.That(main.IsDisposed, [Is].True)
    End Sub

    <Test> Public Sub 最小化とタスクトレイで起動する()
        設定(Sub()
               iniMinimize = True
               iniCloseToMinimize = False
           End Sub)
        Dim main = 起動()
        ' With close-to-minimize off, a minimized start leaves the window minimized; this is
        ' awaited with a 3000 timeout.
        Assert.That(待つ(Function() main.WindowState = FormWindowState.Minimized, 3000), [Is].True)
        終了()
        設定(Sub() iniMinimize = True)
        ' With close-to-minimize at its default, a minimized start goes straight to the tray and
        ' shows no window.
        main = 起動()
        Assert.That(main.Visible, [Is].False)
        Assert.That(main.NotifyIcon.Visible, [Is].True)
    End Sub

End Class
